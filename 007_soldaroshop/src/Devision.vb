' Represents one row of the Devision table as an editable object that can be loaded, tracked for
' changes and written back. It is filled from a reader row, from a query by id, or left blank as a
' new record when the id is 0, and Save then issues an INSERT or an UPDATE over all stored
' columns. Most setters ignore equal values; otherwise, once loading has ended, they set Changed
' and raise IsChanged with the column name before storing the new value. Extra settings that have
' no column of their own are child elements under a "data" root in the otdEx XML document,
' accessed through GetEx and SetEx. GetDevisions loads the whole table into a dictionary keyed by
' id.
Imports System.Xml

Public Class Devision
    ''' <summary>
    ''' True while a constructor fills fields. Tracked setters skip marking changes while it is set;
    ''' LoadInfo clears it, or the id constructor clears it for a new record.
    ''' </summary>
    Private c_Loading As Boolean
    ''' <summary>
    ''' Set by any tracked setter once loading has ended, and cleared only by Save.
    ''' </summary>
    Private c_Changed As Boolean
    Private c_IsNew As Boolean
    Private c_otdID As Integer
    Private c_otdGUID As Guid
    Private c_otdWarehouse As Integer
    Private c_otdName As String
    Private c_otdPrefix As String
    Private c_otdHasCash As Boolean
    Private c_otdColor As Integer
    Private c_otdSaleContract As Integer
    Private c_otdType As Integer
    Private c_otdMainWorker As Integer
    Private c_otdEquaring As Integer
    Private c_otdSubDevision As String
    Private c_otdActive As Boolean
    Private c_otdPhone As String
    Private c_otdBranding As Integer
    Private c_otdFirm As Integer
    Private c_otdRegForm As Integer
    Private c_otdNoGoods As Boolean
    Private c_otdTransparentEnds As Integer
    Private c_otdOverrideEnds As Integer

    ''' <summary>
    ''' Extra settings document; GetEx and SetEx expect a root element named "data", so every
    ''' constructor path assigns a document before these are used.
    ''' </summary>
    Private c_otdEx As XmlDocument

    ''' <summary>
    ''' The prop argument carries the column name, such as "otdName", not the property name.
    ''' </summary>
    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event Created(ByVal sender As Object)
    Public Event Saved(ByVal sender As Object)

    ''' <summary>
    ''' Runs a single query over all rows and builds each Devision through the reader constructor;
    ''' an empty table gives an empty dictionary, and a repeated otdID would make Dictionary.Add
    ''' throw ArgumentException.
    ''' </summary>
    Public Shared Function GetDevisions() As Dictionary(Of Integer, Devision)
        Dim result As New Dictionary(Of Integer, Devision)

        Program.Session.ExecuteReader("select * from [dbo].[Devision]", Sub(reader)
                                                                             Do While reader.Read
                                                                                 Dim otd As New Devision(reader)
                                                                                 result.Add(otd.ID, otd)
                                                                             Loop
                                                                         End Sub, 60)

        Return result
    End Function

    Public Function GetWarehousePrice(ByVal code As Integer) As Double
        ' The query text is built from the product code and this division's warehouse id, e.g.
        ' code 15 and warehouse 3 give "select dbo.prc_getwhprice(15, 3)"; the scalar is converted
        ' implicitly to Double.
        Return Program.Session.ExecuteScalar("select dbo.prc_getwhprice(" & code & ", " & c_otdWarehouse & ")")
    End Function

    Public Overrides Function ToString() As String
        ' List and combo controls that show the object display the division name.
        Return Name
    End Function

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
            Return c_otdID
        End Get
    End Property

    Public Property GUID As Guid
        Get
            Return c_otdGUID
        End Get
        Set(ByVal value As Guid)
            ' Assigning an equal value does nothing; IsChanged is raised before the field is
            ' updated, so a handler reading the property still sees the old value.
            If (c_otdGUID <> value) Then
                If (Not (c_Loading)) Then
                    c_Changed = true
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
        Set(ByVal value As Integer)
            If (Not (c_otdWarehouse = value)) Then
                If (Not (c_Loading)) Then
                    c_Changed = true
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
        Set(ByVal value As String)
            ' VB string "=" treats Nothing and "" as equal, so changing one to the other is not
            ' counted as a change.
            If (Not (c_otdName = value)) Then
                If (Not (c_Loading)) Then
                    c_Changed = true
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
        Set(ByVal value As String)
            If (Not (c_otdPrefix = value)) Then
                If (Not (c_Loading)) Then
                    c_Changed = true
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
        Set(ByVal value As Boolean)
            If (Not (c_otdHasCash = value)) Then
                If (Not (c_Loading)) Then
                    c_Changed = true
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
        Set(ByVal value As Integer)
            If (Not (c_otdColor = value)) Then
                If (Not (c_Loading)) Then
                    c_Changed = true
                    RaiseEvent IsChanged(Me, "otdColor")
                End If
                c_otdColor = value
            End If
        End Set
    End Property

    Public Function GetSaleContract() As Contract
        ' 0 means no contract is set; otherwise each call builds a fresh Contract from the stored
        ' id.
        If (c_otdSaleContract = 0) Then
            Return Nothing
        End If

        Return New Contract(c_otdSaleContract)
    End Function

    Public Property SaleContract As Integer
        Get
            Return c_otdSaleContract
        End Get
        Set(ByVal value As Integer)
            If (c_otdSaleContract <> value) Then
                If (Not (c_Loading)) Then
                    c_Changed = true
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
        Set(ByVal value As Integer)
            If (Not (c_otdType = value)) Then
                If (Not (c_Loading)) Then
                    c_Changed = true
                    RaiseEvent IsChanged(Me, "otdType")
                End If
                c_otdType = value
            End If
        End Set
    End Property

    Public Sub SetEx(ByVal name As String, ByVal value As String)
        ' XmlNode's indexer returns the first child element with that name; a missing element is
        ' appended empty before its text is set, e.g. SetEx("monitor", "2") on "<data />" gives
        ' "<data><monitor>2</monitor></data>".
        If (c_otdEx("data")(name) Is Nothing) Then
            c_otdEx("data").AppendChild(c_otdEx.CreateElement(name))
        End If

        ' The document is edited in place, so Changed is not set and IsChanged is not raised; the
        ' value is stored only when Save writes otdEx.
        c_otdEx("data")(name).InnerText = value
    End Sub

    Public Function GetEx(ByVal name As String, Optional def As String = "") As String
        ' def is returned only when the element is absent; an element that is present but empty
        ' returns "".
        If (c_otdEx("data")(name) Is Nothing) Then
            Return def
        End If

        Return c_otdEx("data")(name).InnerText
    End Function

    Public Property Ex As XmlDocument
        Get
            Return c_otdEx
        End Get
        Set(ByVal value As XmlDocument)
            ' Documents are compared by serialized text rather than by reference, so a different
            ' document with identical content keeps the current instance and raises no event.
            If (c_otdEx.InnerXml <> value.InnerXml) Then
                If (Not (c_Loading)) Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "otdEx")
                End If
                c_otdEx = value
            End If
        End Set
    End Property

    Public Property MainWorker As Integer
        Get
            Return c_otdMainWorker
        End Get
        Set(ByVal value As Integer)
            If (Not (c_otdMainWorker = value)) Then
                If (Not (c_Loading)) Then
                    c_Changed = true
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
        Set(ByVal value As Integer)
            If (Not (c_otdEquaring = value)) Then
                If (Not (c_Loading)) Then
                    c_Changed = true
                    RaiseEvent IsChanged(Me, "otdEquaring")
                End If
                c_otdEquaring = value
            End If
        End Set
    End Property

    Public ReadOnly Property EquaringTerminal As String
        Get
            ' Read from the "terminal" element of the extra settings; returns "" when it is
            ' absent.
            Return GetEx("terminal")
        End Get
    End Property

    Public Property SubDevision As String
        Get
            Return c_otdSubDevision
        End Get
        Set(ByVal value As String)
            If (Not (c_otdSubDevision = value)) Then
                If (Not (c_Loading)) Then
                    c_Changed = true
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
        Set(ByVal value As Boolean)
            If (Not (c_otdActive = value)) Then
                If (Not (c_Loading)) Then
                    c_Changed = true
                    RaiseEvent IsChanged(Me, "otdActive")
                End If
                c_otdActive = value
            End If
        End Set
    End Property

    Public Property Phone As String
        Get
            Return c_otdPhone
        End Get
        Set(ByVal value As String)
            If (Not (c_otdPhone = value)) Then
                If (Not (c_Loading)) Then
                    c_Changed = true
                    RaiseEvent IsChanged(Me, "otdPhone")
                End If
                c_otdPhone = value
            End If
        End Set
    End Property

    Public Property Branding As Integer
        Get
            Return c_otdBranding
        End Get
        Set(ByVal value As Integer)
            If (Not (c_otdBranding = value)) Then
                If (Not (c_Loading)) Then
                    c_Changed = true
                    RaiseEvent IsChanged(Me, "otdBranding")
                End If
                c_otdBranding = value
            End If
        End Set
    End Property

    Public Property AssignedFirm As Integer
        Get
            ' The string from GetEx converts implicitly to Integer, and the "0" default makes an
            ' absent element read as 0; the setter stores the number as text, e.g. 5 becomes "5".
            Return GetEx("assignedfirm", "0")
        End Get
        Set(ByVal value As Integer)
            SetEx("assignedfirm", value)
        End Set
    End Property

    ''' <summary>
    ''' ClientServiceManager, Director and PosMonitor live only in the extra settings document, like
    ''' AssignedFirm, and follow the same rules on absence and change tracking.
    ''' </summary>
    Public Property ClientServiceManager As String
        Get
            Return GetEx("clientservice")
        End Get
        Set(value As String)
            SetEx("clientservice", value)
        End Set
    End Property

    Public Property Director As String
        Get
            Return GetEx("director")
        End Get
        Set(value As String)
            SetEx("director", value)
        End Set
    End Property

    Public Property PosMonitor As String
        Get
            Return GetEx("monitor")
        End Get
        Set(value As String)
            SetEx("monitor", value)
        End Set
    End Property

    Public Property Firm As Integer
        Get
            Return c_otdFirm
        End Get
        Set(ByVal value As Integer)
            ' Firm, RegForm and NoGoods assign directly with no equality check or IsChanged,
            ' although LoadInfo and Save treat them as columns.
            c_otdFirm = value
        End Set
    End Property

    Public Property RegForm As Integer
        Get
            Return c_otdRegForm
        End Get
        Set(ByVal value As Integer)
            c_otdRegForm = value
        End Set
    End Property

    Public Property NoGoods As Boolean
        Get
            Return c_otdNoGoods
        End Get
        Set(ByVal value As Boolean)
            c_otdNoGoods = value
        End Set
    End Property

    Private Sub LoadInfo(ByVal reader As soldaro.services.Session.ReaderArgs)
        ' Each column is read by name with implicit conversion to the field's type; the values go
        ' into fields directly, so no events fire while loading.
        c_otdID = reader.Values("otdID")
        c_otdGUID = reader.Values("otdGUID")
        c_otdWarehouse = reader.Values("otdWarehouse")
        c_otdName = reader.Values("otdName")
        c_otdBranding = reader.Values("otdBranding")
        c_otdPrefix = reader.Values("otdPrefix")
        c_otdHasCash = reader.Values("otdHasCash")
        c_otdColor = reader.Values("otdColor")
        c_otdSaleContract = reader.Values("otdSaleContract")
        c_otdType = reader.Values("otdType")
        c_otdMainWorker = reader.Values("otdMainWorker")
        c_otdEquaring = reader.Values("otdEquaring")
        ' A fresh document per load; LoadXml throws XmlException if the otdEx column is not
        ' well-formed XML, and GetEx/SetEx further need its root to be "data".
        c_otdEx = New XmlDocument
        c_otdEx.LoadXml(reader.Values("otdEx"))
        c_otdSubDevision = reader.Values("otdSubDevision")
        c_otdActive = reader.Values("otdActive")
        c_otdPhone = reader.Values("otdPhone")
        c_otdFirm = reader.Values("otdFirm")
        c_otdRegForm = reader.Values("otdRegForm")
        c_otdNoGoods = reader.Values("otdNoGoods")
        ' Cleared last, so only setters called after the load count as changes.
        c_Loading = false
    End Sub

    Public Sub New(ByVal reader As soldaro.services.Session.ReaderArgs)
        ' Defaults set before LoadInfo; every column that LoadInfo reads then overwrites its
        ' default, including the newly generated GUID.
        c_Loading = True
        c_Changed = False
        c_IsNew = false
        c_otdGUID = Guid.NewGuid
        c_otdMainWorker = 0
        c_otdEquaring = 0
        c_otdSubDevision = ""
        c_otdActive = True
        c_otdPhone = ""
        c_otdBranding = 0
        c_otdFirm = 0
        c_otdRegForm = 0
        c_otdNoGoods = False
        c_otdTransparentEnds = 1
        c_otdOverrideEnds = 0
        LoadInfo(reader)
    End Sub

    Public Sub New(ByVal id As Integer, Optional connection As SqlClient.SqlConnection = Nothing)
        c_Loading = True
        c_Changed = False
        c_IsNew = false
        c_otdGUID = Guid.NewGuid
        c_otdMainWorker = 0
        c_otdEquaring = 0
        c_otdSubDevision = ""
        c_otdActive = True
        c_otdPhone = ""
        c_otdBranding = 0
        c_otdFirm = 0
        c_otdRegForm = 0
        c_otdNoGoods = False
        c_otdTransparentEnds = 1
        c_otdOverrideEnds = 0

        ' Id 0 means a record not yet in the database: tracking is enabled at once, and Save will
        ' INSERT it.
        If (id = 0) Then
            c_IsNew = True

            c_otdEx = New XmlDocument
            c_otdEx.LoadXml("<data />")

            c_Loading = False
        Else
            ' If no row matches, LoadInfo never runs. c_Loading stays True, so setters never mark
            ' changes, and c_otdEx stays an empty "data" document.
            c_otdEx = New XmlDocument
            c_otdEx.LoadXml("<data />")
            ' Only the first matching row is read; the id goes into the query text as a number.
            Program.Session.ExecuteReader($"SELECT * FROM [Devision] WHERE otdID = {id}",
                                          Sub(reader As soldaro.services.Session.ReaderArgs)
                                              If (reader.Read) Then
                                                  LoadInfo(reader)
                                              End If
                                          End Sub, 60)
        End If
    End Sub

    Public Function Save(Optional connection As SqlClient.SqlConnection = Nothing) As Boolean
        ' Collects every stored column; otdID is not sent because the database assigns it on
        ' insert, the GUID goes as its string form and Ex as its serialized XML.
        Dim sqlParams = New services.SQL.classSQLCollection()
        With sqlParams
            .Add("otdGUID", c_otdGUID.ToString)
            .Add("otdWarehouse", c_otdWarehouse)
            .Add("otdName", c_otdName)
            .Add("otdBranding", c_otdBranding)
            .Add("otdPrefix", c_otdPrefix)
            .Add("otdHasCash", c_otdHasCash)
            .Add("otdColor", c_otdColor)
            .Add("otdSaleContract", c_otdSaleContract)
            .Add("otdType", c_otdType)
            .Add("otdEx", c_otdEx.InnerXml)
            .Add("otdMainWorker", c_otdMainWorker)
            .Add("otdEquaring", c_otdEquaring)
            .Add("otdSubDevision", c_otdSubDevision)
            .Add("otdActive", c_otdActive)
            .Add("otdPhone", c_otdPhone)
            .Add("otdFirm", c_otdFirm)
            .Add("otdRegForm", c_otdRegForm)
            .Add("otdNoGoods", c_otdNoGoods)
        End With

        Dim sql = ""
        If (c_IsNew) Then
            ' Appending SELECT @@IDENTITY makes ExecuteScalar return the identity value produced
            ' by the INSERT, which becomes this object's ID.
            sql = "INSERT INTO [Devision]" &
                  sqlParams.InsertData &
                  " SELECT @@IDENTITY"
            c_otdID = Program.Session.ExecuteScalar(sql,,connection)
            ' The next Save then takes the update path. Both paths clear Changed.
            c_IsNew = false
            c_Changed = false
            RaiseEvent Created(Me)
            ' Both paths return True; exceptions from the session are not caught here and reach
            ' the caller.
            Return True
        Else
            sql = "UPDATE [Devision]" &
                  sqlParams.UpdateData &
                  " WHERE otdID = "
            ' The numeric id is appended to the text, e.g. ID 12 ends the statement with "WHERE
            ' otdID = 12".
            sql &= c_otdID
            Program.Session.Execute(sql,,connection)
            c_Changed = false
            RaiseEvent Saved(Me)
            Return True
        End If
    End Function
End Class
