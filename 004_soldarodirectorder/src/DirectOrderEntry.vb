' Represents one row of the DirectOrderEntry table as an object with change tracking. It is loaded
' either from a reader already on a row or by its integer ID, and written back through the shared
' publicdata.Session. Each setter compares the new value with the stored one, and a difference
' marks the object changed and raises IsChanged with the column name only once loading has
' finished. Save builds its statement through SaveSQL: an INSERT for a new object and an UPDATE
' keyed by dieID otherwise. The Ex property holds an XML document whose data element SetEx and
' GetEx read and write by child element name.
Imports System.Xml

Public Class DirectOrderEntry
    #Region "Base class code"
    ''' <summary>
    ''' Starts True so assignments made while loading don't count as edits, and only LoadInfo sets
    ''' it False. For an object built with id 0, or whose row isn't found, it stays True, so setters
    ''' store values without setting Changed or raising IsChanged.
    ''' </summary>
    Private c_Loading As Boolean = True
    ''' <summary>
    ''' Set by any setter while not loading and cleared only by a Save whose session call leaves
    ''' LastException empty.
    ''' </summary>
    Private c_Changed As Boolean = False
    ''' <summary>
    ''' True only for an object built with id 0. It makes SaveSQL produce an INSERT, and a
    ''' successful Save clears it so later saves become UPDATEs.
    ''' </summary>
    Private c_IsNew As Boolean = False

    Private c_dieID As Integer
    ''' <summary>
    ''' Each instance gets a fresh random value. LoadInfo replaces it only when the column isn't
    ''' null, so a null dieGUID keeps the generated one.
    ''' </summary>
    Private c_dieGUID As Guid = Guid.NewGuid()
    Private c_dieOrder As Integer
    Private c_dieSource As Integer
    Private c_dieArt As String = ""
    Private c_dieName As String = ""
    Private c_dieCount As Double = 0
    Private c_diePrice As Double = 0
    Private c_dieSalePrice As Double = 0
    Private c_dieDiscountedPrice As Double = 0
    Private c_diePayPrice As Double = 0
    Private c_dieSerial As String = ""
    Private c_dieComment As String = ""
    Private c_dieEx As XmlDocument
    Private c_dieStatus As Integer = 0
    Private c_dieStatusEx As String = ""
    ''' <summary>
    ''' DateTime.MinValue stands for no stop date; LoadInfo maps a null column to it.
    ''' </summary>
    Private c_dieStop As Date = DateTime.MinValue
    Private c_dieShipment As Integer = 0
    Private c_dieVendor As String = ""
    Private c_dieNeedReserve As Boolean = False
    ''' <summary>
    ''' Nothing for a Guid is Guid.Empty, which SaveSQL writes as Nothing instead of an all-zero
    ''' value.
    ''' </summary>
    Private c_dieGoodLink As Guid = Nothing

    ''' <summary>
    ''' prop carries the column name, not the property name, e.g. "dieStop" when Stopped changes.
    ''' </summary>
    Public Event IsChanged(sender As Object, prop As String)
    Public Event ObjectCreated(sender As Object)
    Public Event ObjectSaved(sender As Object)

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
            Return c_dieID
        End Get
    End Property
    Public Property GUID As Guid
        Get
            Return c_dieGUID
        End Get
        Set(ByVal value As Guid)
            ' Assigning an equal value does nothing. The flag is set and the event raised before
            ' the field changes, so a handler reading the property still sees the old value.
            If c_dieGUID <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "dieGUID")
                End If
                c_dieGUID = value
            End If
        End Set
    End Property
    Public Property [Order] As Integer
        Get
            Return c_dieOrder
        End Get
        Set(ByVal value As Integer)
            If c_dieOrder <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "dieOrder")
                End If
                c_dieOrder = value
            End If
        End Set
    End Property
    Public Property Source As Integer
        Get
            Return c_dieSource
        End Get
        Set(ByVal value As Integer)
            If c_dieSource <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "dieSource")
                End If
                c_dieSource = value
            End If
        End Set
    End Property
    Public Property Art As String
        Get
            Return c_dieArt
        End Get
        Set(ByVal value As String)
            If c_dieArt <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "dieArt")
                End If
                ' Mid keeps at most the first 100 characters, e.g. a 120-character article is
                ' stored as its first 100; the comparison above uses the full incoming value.
                c_dieArt = Mid(value, 1, 100)
            End If
        End Set
    End Property
    Public Property Name As String
        Get
            Return c_dieName
        End Get
        Set(ByVal value As String)
            If c_dieName <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "dieName")
                End If
                ' Names longer than 250 characters are cut to the first 250.
                c_dieName = Mid(value, 1, 250)
            End If
        End Set
    End Property
    Public Property Count As Double
        Get
            Return c_dieCount
        End Get
        Set(ByVal value As Double)
            If c_dieCount <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "dieCount")
                End If
                c_dieCount = value
            End If
        End Set
    End Property
    Public Property Price As Double
        Get
            Return c_diePrice
        End Get
        Set(ByVal value As Double)
            If c_diePrice <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "diePrice")
                End If
                c_diePrice = value
            End If
        End Set
    End Property
    Public Property SalePrice As Double
        Get
            Return c_dieSalePrice
        End Get
        Set(ByVal value As Double)
            If c_dieSalePrice <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "dieSalePrice")
                End If
                c_dieSalePrice = value
            End If
        End Set
    End Property
    Public Property DiscountedPrice As Double
        Get
            Return c_dieDiscountedPrice
        End Get
        Set(ByVal value As Double)
            If c_dieDiscountedPrice <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "dieDiscountedPrice")
                End If
                c_dieDiscountedPrice = value
            End If
        End Set
    End Property
    Public Property PayPrice As Double
        Get
            Return c_diePayPrice
        End Get
        Set(ByVal value As Double)
            If c_diePayPrice <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "diePayPrice")
                End If
                c_diePayPrice = value
            End If
        End Set
    End Property
    Public Property Serial As String
        Get
            Return c_dieSerial
        End Get
        Set(ByVal value As String)
            If c_dieSerial <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "dieSerial")
                End If
                c_dieSerial = value
            End If
        End Set
    End Property
    Public Property Comment As String
        Get
            Return c_dieComment
        End Get
        Set(ByVal value As String)
            If c_dieComment <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "dieComment")
                End If
                c_dieComment = value
            End If
        End Set
    End Property
    Public Property Vendor As String
        Get
            Return c_dieVendor
        End Get
        Set(ByVal value As String)
            If c_dieVendor <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "dieVendor")
                End If
                c_dieVendor = value
            End If
        End Set
    End Property
    Public Property Ex As XmlDocument
        Get
            Return c_dieEx
        End Get
        Set(ByVal value As XmlDocument)
            ' Documents are compared by their markup text, so assigning another instance with
            ' identical XML keeps the current instance and raises nothing.
            If c_dieEx.InnerXml <> value.InnerXml Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "dieEx")
                End If
                c_dieEx = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Creates the named child under data when it is missing, then overwrites its text. Neither
    ''' Changed nor IsChanged is touched, though the edit is still written by the next Save because
    ''' SaveSQL serializes the whole document.
    ''' </summary>
    Public Sub SetEx(name As String, value As String)
        ' The indexer returns the first child element with that name, so with duplicates only the
        ' first is read or written.
        If c_dieEx("data")(name) Is Nothing Then
            c_dieEx("data").AppendChild(c_dieEx.CreateElement(name))
        End If
        c_dieEx("data")(name).InnerText = value
    End Sub
    ''' <summary>
    ''' Returns def only when the element is absent; an element that exists with empty text yields
    ''' "" instead. The result is typed Object but holds a string.
    ''' </summary>
    Public Function GetEx(name As String, Optional def As String = "") As Object
        If c_dieEx("data")(name) Is Nothing Then
            Return def
        End If
        Return c_dieEx("data")(name).InnerText
    End Function
    Public Property Status As Integer
        Get
            Return c_dieStatus
        End Get
        Set(ByVal value As Integer)
            If c_dieStatus <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "dieStatus")
                End If
                c_dieStatus = value
            End If
        End Set
    End Property
    Public Property StatusEx As String
        Get
            Return c_dieStatusEx
        End Get
        Set(ByVal value As String)
            If c_dieStatusEx <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "dieStatusEx")
                End If
                c_dieStatusEx = value
            End If
        End Set
    End Property
    Public Property Stopped As Date
        Get
            Return c_dieStop
        End Get
        Set(ByVal value As Date)
            ' Dates compare to the tick, so any time-of-day difference counts as a change.
            If c_dieStop <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "dieStop")
                End If
                c_dieStop = value
            End If
        End Set
    End Property
    Public Property Shipment As Integer
        Get
            Return c_dieShipment
        End Get
        Set(ByVal value As Integer)
            If c_dieShipment <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "dieShipment")
                End If
                c_dieShipment = value
            End If
        End Set
    End Property
    Public Property NeedReserve As Boolean
        Get
            Return c_dieNeedReserve
        End Get
        Set(ByVal value As Boolean)
            If c_dieNeedReserve <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "dieNeedReserve")
                End If
                c_dieNeedReserve = value
            End If
        End Set
    End Property
    Public Property GoodLink As Guid
        Get
            Return c_dieGoodLink
        End Get
        Set(ByVal value As Guid)
            ' GoodLink set to Guid.Empty compares equal to an unlinked entry and raises nothing.
            If c_dieGoodLink <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "dieGoodLink")
                End If
                c_dieGoodLink = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Copies every column with Visual Basic's implicit conversions; only dieGUID, dieStop and
    ''' dieGoodLink are checked for DBNull first. It leaves c_Changed and c_IsNew as they were and
    ''' ends by enabling change tracking.
    ''' </summary>
    Private Sub LoadInfo(reader As soldaro.services.SessionReader)
        c_dieID = reader("dieID")
        If Not IsDBNull(reader("dieGUID")) Then
            c_dieGUID = reader("dieGUID")
        End If
        c_dieOrder = reader("dieOrder")
        c_dieSource = reader("dieSource")
        c_dieArt = reader("dieArt")
        c_dieName = reader("dieName")
        c_dieCount = reader("dieCount")
        c_diePrice = reader("diePrice")
        c_dieSalePrice = reader("dieSalePrice")
        c_dieDiscountedPrice = reader("dieDiscountedPrice")
        c_diePayPrice = reader("diePayPrice")
        c_dieSerial = reader("dieSerial")
        c_dieComment = reader("dieComment")
        ' A fresh document replaces the old one, so Reload drops unsaved SetEx edits along with
        ' the other fields.
        c_dieEx = New XmlDocument()
        c_dieEx.LoadXml(reader("dieEx"))
        c_dieStatus = reader("dieStatus")
        c_dieStatusEx = reader("dieStatusEx")
        c_dieVendor = reader("dieVendor")
        c_dieNeedReserve = reader("dieNeedReserve")
        If Not IsDBNull(reader("dieStop")) Then
            c_dieStop = reader("dieStop")
        Else
            c_dieStop = DateTime.MinValue
        End If
        If Not IsDBNull(reader("dieGoodLink")) Then
            c_dieGoodLink = reader("dieGoodLink")
        Else
            c_dieGoodLink = Nothing
        End If
        c_dieShipment = reader("dieShipment")
        ' From here on setters record changes; this must stay the last step so the assignments
        ' above don't raise IsChanged.
        c_Loading = False
    End Sub
    ''' <summary>
    ''' Expects the reader to be positioned on a row already; it calls neither Read nor Close.
    ''' </summary>
    Public Sub New(reader As soldaro.services.SessionReader)
        LoadInfo(reader)
    End Sub
    ''' <summary>
    ''' With id 0 the object is new, holding an empty data document and defaults. Otherwise the row
    ''' is read by id, optionally on the caller's connection. If no row matches, fields keep their
    ''' defaults, Ex stays Nothing and IsNew is False.
    ''' </summary>
    Public Sub New(id As Integer, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        If id = 0 Then
            c_IsNew = True
            c_dieEx = New XmlDocument()
            c_dieEx.LoadXml("<data />")
        Else
            Dim reader As soldaro.services.SessionReader
            reader = publicdata.Session.ExecuteReader("SELECT * FROM [DirectOrderEntry] WHERE dieID = " & id, False, connection)
            If reader.Read() Then
                LoadInfo(reader)
            End If
            ' The reader is closed whether or not a row was found.
            reader.Close()
        End If
    End Sub
    ''' <summary>
    ''' Rereads the row by the current ID on the session's default connection. New objects are
    ''' skipped because they have no row yet, and when the row is gone the object keeps its current
    ''' values.
    ''' </summary>
    Public Sub Reload()
        If IsNew Then
            Exit Sub
        End If
        Dim reader As soldaro.services.SessionReader
        reader = publicdata.Session.ExecuteReader("SELECT * FROM [DirectOrderEntry] WHERE dieID = " & c_dieID, False, Nothing)
        If reader.Read() Then
            LoadInfo(reader)
        End If
        reader.Close()
    End Sub
    ''' <summary>
    ''' Success is judged only by Session.LastException being Nothing after the call. On failure the
    ''' flags stay as they were, so the object can be saved again and remains an INSERT if it was
    ''' new.
    ''' </summary>
    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim sql As String = SaveSQL()
        If c_IsNew Then
            ' The INSERT text ends with SELECT @@IDENTITY, so the scalar returned is the new row's
            ' key, which becomes ID.
            c_dieID = publicdata.Session.ExecuteScalar(sql, False, connection)
            If publicdata.Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            End If
            Return False
        Else
            publicdata.Session.Execute(sql, False, connection)
            If publicdata.Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent ObjectSaved(Me)
                Return True
            End If
            Return False
        End If
    End Function
    ''' <summary>
    ''' Lists every column except dieID, so the identity is never written. The same collection
    ''' yields INSERT or UPDATE text depending on c_IsNew, and the method is public so the statement
    ''' can be built without executing it.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim Collection As New soldaro.services.SQL.classSQLCollection
        With Collection
            .Add("dieGUID", c_dieGUID, False)
            .Add("dieOrder", c_dieOrder, False)
            .Add("dieSource", c_dieSource, False)
            .Add("dieArt", c_dieArt, False)
            .Add("dieName", c_dieName, False)
            .Add("dieCount", c_dieCount, False)
            .Add("diePrice", c_diePrice, False)
            .Add("dieSalePrice", c_dieSalePrice, False)
            .Add("dieDiscountedPrice", c_dieDiscountedPrice, False)
            .Add("diePayPrice", c_diePayPrice, False)
            .Add("dieSerial", c_dieSerial, False)
            .Add("dieComment", c_dieComment, False)
            ' Ex is stored as its serialized markup, the same text LoadInfo parses back with
            ' LoadXml.
            .Add("dieEx", c_dieEx.InnerXml, False)
            .Add("dieStatus", c_dieStatus, False)
            .Add("dieStatusEx", c_dieStatusEx, False)
            .Add("dieStop", c_dieStop, False)
            .Add("dieShipment", c_dieShipment, False)
            .Add("dieVendor", c_dieVendor, False)
            .Add("dieNeedReserve", c_dieNeedReserve, False)
            ' An unset link is passed as Nothing, not as the all-zero GUID.
            If c_dieGoodLink = Nothing Then
                .Add("dieGoodLink", Nothing, False)
            Else
                .Add("dieGoodLink", c_dieGoodLink, False)
            End If
        End With
        Dim SQL As String = ""
        If c_IsNew Then
            ' SELECT @@IDENTITY is appended so the single ExecuteScalar call in Save both inserts
            ' the row and returns its key.
            SQL = "INSERT INTO [DirectOrderEntry]" & Collection.InsertData() & " SELECT @@IDENTITY"
        Else
            ' The row is chosen by the ID held in memory, which Save set from the insert or the
            ' constructor read from the table.
            SQL = "UPDATE [DirectOrderEntry]" & Collection.UpdateData() & " WHERE dieID = " & c_dieID
        End If
        Return SQL
    End Function
#End Region
End Class
