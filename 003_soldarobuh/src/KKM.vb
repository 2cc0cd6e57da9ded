''' <summary>
''' Holds the fixed option lists for a receipt line and the line record itself. KKMGoodType,
''' KKMNalogs and KKMPayMode each build a shared Collection on the first read of their property and
''' return that same instance afterwards, keyed by each entry's ID converted to a string.
''' KKMOperationEntry maps one row of the KKMOperationEntry table. Its constructors either mark it
''' new (ID 0 or empty Guid) or fill it through LoadInfo from a reader, and Save writes it back with
''' the statement SaveSQL builds. Its Type, Mode and Nalog fields hold IDs from those three lists,
''' with defaults 1, 4 and 6.
''' </summary>
Public Class KKMGoodType
    Public Property ID As Integer
    Public Property Title As String

    Private Shared c_types As Collection
    Public Shared ReadOnly Property Types As Collection
        Get
            ' The Collection is built once, on the first read, and every later read returns that
            ' same object, so changes a caller makes to it last for the whole process.
            If IsNothing(c_types) Then
                c_types = New Collection
                With c_types
                    ' Keys are strings made from the ID, while an Integer passed to Item is a
                    ' 1-based position. So Types(5) gives the ID 10 entry by position, Types("10")
                    ' gives it by key, and Types(10) is out of range.
                    .Add(New KKMGoodType With {.ID = 1, .Title = "ТОВАР"}, 1, , )
                    .Add(New KKMGoodType With {.ID = 2, .Title = "ПОДАКЦИЗНЫЙ ТОВАР"}, 2, , )
                    .Add(New KKMGoodType With {.ID = 3, .Title = "РАБОТА"}, 3, , )
                    .Add(New KKMGoodType With {.ID = 4, .Title = "УСЛУГА"}, 4, , )
                    .Add(New KKMGoodType With {.ID = 10, .Title = "ПЛАТЕЖ"}, 10, , )
                End With
            End If
            Return c_types
        End Get
    End Property
End Class

Public Class KKMNalogs
    Public Property ID As Integer
    Public Property Title As String

    Private Shared c_nalogs As Collection
    Public Shared ReadOnly Property Nalogs As Collection
        Get
            If IsNothing(c_nalogs) Then
                c_nalogs = New Collection
                With c_nalogs
                    ' The IDs start at 4, so Nalogs("4") finds the first entry by key, while
                    ' Nalogs(4) by position is out of range for these three items.
                    .Add(New KKMNalogs With {.ID = 4, .Title = "Без НДС"}, 4, , )
                    .Add(New KKMNalogs With {.ID = 5, .Title = "10/110"}, 5, , )
                    .Add(New KKMNalogs With {.ID = 6, .Title = "20/120"}, 6, , )
                End With
            End If
            Return c_nalogs
        End Get
    End Property
End Class


Public Class KKMPayMode
    Public Property ID As Integer
    Public Property Title As String

    Private Shared c_modes As Collection
    Public Shared ReadOnly Property Modes As Collection
        Get
            If IsNothing(c_modes) Then
                c_modes = New Collection
                With c_modes
                    ' These IDs run 1 to 4 in order, so position and key pick the same entry here.
                    .Add(New KKMPayMode With {.ID = 1, .Title = "ПРЕДОПЛАТА 100%"}, 1, , )
                    .Add(New KKMPayMode With {.ID = 2, .Title = "ПРЕДОПЛАТА"}, 2, , )
                    .Add(New KKMPayMode With {.ID = 3, .Title = "АВАНС"}, 3, , )
                    .Add(New KKMPayMode With {.ID = 4, .Title = "ПОЛНЫЙ РАСЧЕТ"}, 4, , )
                End With
            End If
            Return c_modes
        End Get
    End Property
End Class


Public Class KKMOperationEntry
    ''' <summary>
    ''' These are the values held in the Integer Source property; its default 0 is Manual.
    ''' </summary>
    Public Enum EntrySources
        Manual = 0
        OrderEntry = 1
    End Enum
    ''' <summary>Payment mode of the line as the register takes it; 4 is full payment.</summary>
    Public Enum EntryModes
        QuickImport = 4
    End Enum
    ''' <summary>
    ''' This is True only when a constructor was given 0 or an empty Guid; the reader constructor
    ''' and the lookups leave it False. Save clears it after a successful insert.
    ''' </summary>
    Private c_IsNew As Boolean = False

    Private c_kkmeID As Integer
    Public ReadOnly Property IsNew As Boolean
        Get
            Return c_IsNew
        End Get
    End Property
    Public ReadOnly Property ID As Integer
        Get
            Return c_kkmeID
        End Get
    End Property

    ''' <summary>
    ''' A new entry gets a fresh Guid when it is constructed; LoadInfo overwrites it with the stored
    ''' one.
    ''' </summary>
    Private c_kkmeGUID As Guid = Guid.NewGuid
    Public Property GUID As Guid
        Get
            Return c_kkmeGUID
        End Get
        Set(value As Guid)
            c_kkmeGUID = value
        End Set
    End Property

    Private c_kkmeParent As Integer = 0
    Public Property Parent As Integer
        Get
            Return c_kkmeParent
        End Get
        Set(value As Integer)
            c_kkmeParent = value
        End Set
    End Property

    Private c_kkmeSource As Integer = 0
    Public Property Source As Integer
        Get
            Return c_kkmeSource
        End Get
        Set(value As Integer)
            c_kkmeSource = value
        End Set
    End Property

    ''' <summary>
    ''' An empty Guid means no link. LoadInfo turns a NULL column into it, and SaveSQL turns it back
    ''' into Nothing, so the round trip keeps NULL.
    ''' </summary>
    Private c_kkmeLink As Guid
    Public Property Link As Guid
        Get
            Return c_kkmeLink
        End Get
        Set(value As Guid)
            c_kkmeLink = value
        End Set
    End Property

    Private c_kkmeLocked As Boolean = False
    Public Property Locked As Boolean
        Get
            Return c_kkmeLocked
        End Get
        Set(value As Boolean)
            c_kkmeLocked = value
        End Set
    End Property

    Private c_kkmeName As String = ""
    Public Property Name As String
        Get
            Return c_kkmeName
        End Get
        Set(value As String)
            c_kkmeName = value
        End Set
    End Property

    ''' <summary>
    ''' The default 1 is the ТОВАР entry of KKMGoodType.Types.
    ''' </summary>
    Private c_kkmeType As Integer = 1
    Public Property Type As Integer
        Get
            Return c_kkmeType
        End Get
        Set(value As Integer)
            c_kkmeType = value
        End Set
    End Property

    ''' <summary>
    ''' The default 4 matches EntryModes.QuickImport and the ПОЛНЫЙ РАСЧЕТ entry of
    ''' KKMPayMode.Modes.
    ''' </summary>
    Private c_kkmeMode As Integer = 4
    Public Property Mode As Integer
        Get
            Return c_kkmeMode
        End Get
        Set(value As Integer)
            c_kkmeMode = value
        End Set
    End Property

    ''' <summary>
    ''' The default 6 is the 20/120 entry of KKMNalogs.Nalogs.
    ''' </summary>
    Private c_kkmeNalog As Integer = 6
    Public Property Nalog As Integer
        Get
            Return c_kkmeNalog
        End Get
        Set(value As Integer)
            c_kkmeNalog = value
        End Set
    End Property

    Private c_kkmeCount As Double = 1.0
    Public Property Count As Double
        Get
            Return c_kkmeCount
        End Get
        Set(value As Double)
            c_kkmeCount = value
        End Set
    End Property

    Private c_kkmePrice As Double = 0.0
    Public Property Price As Double
        Get
            Return c_kkmePrice
        End Get
        Set(value As Double)
            c_kkmePrice = value
        End Set
    End Property

    Private c_kkmeDevision As Integer = 0
    Public Property Devision As Integer
        Get
            Return c_kkmeDevision
        End Get
        Set(value As Integer)
            c_kkmeDevision = value
        End Set
    End Property

    ''' <summary>
    ''' Copies one row's columns into the fields and leaves c_IsNew as it is; the reader must
    ''' already be on a row. Only kkmeLink is checked for DBNull before it is assigned.
    ''' </summary>
    Private Sub LoadInfo(reader As Services.SessionReader)
        c_kkmeID = reader("kkmeID")
        c_kkmeGUID = reader("kkmeGUID")
        c_kkmeParent = reader("kkmeParent")
        c_kkmeSource = reader("kkmeSource")
        If Not IsDBNull(reader("kkmeLink")) Then
            c_kkmeLink = reader("kkmeLink")
        Else
            c_kkmeLink = New Guid
        End If
        c_kkmeLocked = reader("kkmeLocked")
        c_kkmeName = reader("kkmeName")
        c_kkmeType = reader("kkmeType")
        c_kkmeMode = reader("kkmeMode")
        c_kkmeNalog = reader("kkmeNalog")
        c_kkmeCount = reader("kkmeCount")
        c_kkmePrice = reader("kkmePrice")
        c_kkmeDevision = reader("kkmeDevision")
    End Sub


    Public Sub New(reader As Services.SessionReader)
        LoadInfo(reader)
    End Sub
    Public Sub New(id As Integer)
        If (id = 0) Then
            c_IsNew = True
        Else
            ' If no row matches, the callback loads nothing: the entry keeps its defaults, ID
            ' stays 0 and IsNew stays False.
            Dim sql As String = "SELECT * FROM [KKMOperationEntry] WHERE kkmeID = " & id
            ' The callback runs LoadInfo only when the call reports success and a row is read, and
            ' it uses only the first row.
            Database.Session.ExecuteReader(sql, Sub(e As Services.Session.ReaderArgs)
                                                    If e.IsOk Then
                                                        If e.Reader.Read Then
                                                            LoadInfo(e.Reader)
                                                        End If
                                                    End If
                                                End Sub, 60)
        End If
    End Sub

    ''' <summary>
    ''' Does nothing for a new entry. Otherwise it reloads every field from the row with the current
    ''' ID, which discards unsaved changes.
    ''' </summary>
    Public Sub Reload()
        If Not IsNew Then
            Dim sql As String = "SELECT * FROM [KKMOperationEntry] WHERE kkmeID = " & c_kkmeID
            Database.Session.ExecuteReader(sql, Sub(e As Services.Session.ReaderArgs)
                                                    If e.IsOk Then
                                                        If e.Reader.Read Then
                                                            LoadInfo(e.Reader)
                                                        End If
                                                    End If
                                                End Sub, 60)
        End If
    End Sub

    ''' <summary>
    ''' Does the same lookup as the Integer constructor but matches on kkmeGUID; here c_kkmeID comes
    ''' from the loaded row.
    ''' </summary>
    Public Sub New(id As Guid)
        If (id = New Guid) Then
            c_IsNew = True
        Else
            Dim sql As String = "SELECT * FROM [KKMOperationEntry] WHERE kkmeGUID = '" & id.ToString & "'"
            Database.Session.ExecuteReader(sql, Sub(e As Services.Session.ReaderArgs)
                                                    If e.IsOk Then
                                                        If e.Reader.Read Then
                                                            LoadInfo(e.Reader)
                                                        End If
                                                    End If
                                                End Sub, 60)
        End If
    End Sub

    Public Function Save() As Boolean
        ' SaveSQL must run while c_IsNew still holds its current value, because it chooses INSERT
        ' or UPDATE from it.
        Dim sql As String = SaveSQL()
        If c_IsNew Then
            ' The appended SELECT @@IDENTITY returns the identity the insert generated, which
            ' becomes ID. Success is judged only by LastException; on failure IsNew stays True, so
            ' a later Save inserts again.
            c_kkmeID = Database.Session.ExecuteScalar(sql & " SELECT @@IDENTITY", False, Nothing)
            If (Database.Session.LastException Is Nothing) Then
                c_IsNew = False
                Return True
            End If
        Else
            ' Success depends only on LastException, not on how many rows the UPDATE changed.
            Database.Session.Execute(sql, False, Nothing)
            If (Database.Session.LastException Is Nothing) Then
                Return True
            End If
        End If
        Return False
    End Function

    Public Function SaveSQL() As String
        ' kkmeID is left out: an insert gets it back through @@IDENTITY, and an update uses it
        ' only in the WHERE clause.
        Dim m_SQLD As New Services.SQL.classSQLCollection
        With m_SQLD
            .Add("kkmeGUID", c_kkmeGUID, False)
            .Add("kkmeParent", c_kkmeParent, False)
            .Add("kkmeSource", c_kkmeSource, False)
            If c_kkmeLink = New Guid Then
                .Add("kkmeLink", Nothing, False)
            Else
                .Add("kkmeLink", c_kkmeLink, False)
            End If
            .Add("kkmeLocked", c_kkmeLocked, False)
            .Add("kkmeName", c_kkmeName, False)
            .Add("kkmeType", c_kkmeType, False)
            .Add("kkmeMode", c_kkmeMode, False)
            .Add("kkmeNalog", c_kkmeNalog, False)
            .Add("kkmeCount", c_kkmeCount, False)
            .Add("kkmePrice", c_kkmePrice, False)
            .Add("kkmeDevision", c_kkmeDevision, False)
        End With
        Dim csql = ""
        ' Both statements use the same column list; only the surrounding INSERT or UPDATE text
        ' differs.
        If c_IsNew Then
            csql = "INSERT INTO [KKMOperationEntry]" & m_SQLD.InsertData()
        Else
            csql = "UPDATE [KKMOperationEntry]" & m_SQLD.UpdateData() & " WHERE kkmeID = " & c_kkmeID
        End If
        Return csql
    End Function

End Class
