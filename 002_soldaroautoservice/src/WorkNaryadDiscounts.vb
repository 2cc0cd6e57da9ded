' Holds one row of the WorkNaryadDiscounts table in private fields, exposes them as properties,
' and reads or writes that row through PublicData.Session. Rows arrive through LoadInfo in two
' ways: from the SessionReader constructor, or from the Integer/Guid constructors and Reload,
' which run a SELECT and load its first row. Save turns the fields into an INSERT or UPDATE via
' SaveSQL, and the c_IsNew flag decides which; only a successful insert clears that flag. The
' Entrys list is filled separately by FillEntrys with rows whose wndeDiscount matches this ID, and
' GetSum totals them per entry. SetEx and GetEx read and write child elements of the data element
' in the Ex document.
Imports soldaro.services
Imports soldaro.services.SQL
Imports soldaro.exceed
Imports soldaro.utils

Public Class WorkNaryadDiscounts
    ''' <summary>
    ''' True only for objects built with id 0 or a Nothing Guid; it makes SaveSQL produce an INSERT
    ''' and Save fetch the new identity, and Save clears it once the insert records no exception.
    ''' </summary>
    Dim c_IsNew As Boolean = False

    ''' <summary>
    ''' код
    ''' </summary>
    Dim c_wndID As Integer
    ''' <summary>
    ''' A fresh Guid for new rows; LoadInfo overwrites it, as it does every initialized field below,
    ''' when a row is read.
    ''' </summary>
    Dim c_wndGUID As Guid = Guid.NewGuid()
    Dim c_wndNaryad As Integer = 0
    ''' <summary>
    ''' Defaults for a new row: the current division here, and below the current login and the
    ''' construction time; these initializers also run before LoadInfo for loaded rows, which then
    ''' replaces them.
    ''' </summary>
    Dim c_wndDevision As Integer = soldaro.shop.DevisionServices.CurrentDevision.ID
    Dim c_wndDestination As Integer = 0
    Dim c_wndType As Integer = 0
    Dim c_wndEntry As Integer = 0
    Dim c_wndStartMode As Integer = 0
    Dim c_wndStartValue As Double = 0
    Dim c_wndSum As Double = 0
    Dim c_wndDescription As String = ""
    ''' <summary>
    ''' Nothing is the default Guid value; LoadInfo stores it when wndLink is DBNull.
    ''' </summary>
    Dim c_wndLink As Guid = Nothing
    Dim c_wndSource As Integer = 0
    Dim c_wndLocked As Boolean = False
    ''' <summary>
    ''' Created only by the id 0 / Nothing constructors (as &lt;data /&gt;) or by LoadInfo from
    ''' wndEx; until then it is Nothing, and Ex, SetEx, GetEx and SaveSQL all dereference it.
    ''' </summary>
    Dim c_wndEx As System.Xml.XmlDocument
    Dim c_wndAuthor As String = PublicData.Session.CurrentLogin.Login
    Dim c_wndCreated As DateTime = Now

    Public ReadOnly Property IsNew() As Boolean
        Get
            Return c_IsNew
        End Get
    End Property

    Public ReadOnly Property ID() As Integer
        Get
            Return c_wndID
        End Get
    End Property

    Public Property GUID() As Guid
        Get
            Return c_wndGUID
        End Get
        Set(ByVal value As Guid)
            c_wndGUID = value
        End Set
    End Property

    Public Property Naryad() As Integer
        Get
            Return c_wndNaryad
        End Get
        Set(ByVal value As Integer)
            c_wndNaryad = value
        End Set
    End Property

    Public Property Devision() As Integer
        Get
            Return c_wndDevision
        End Get
        Set(ByVal value As Integer)
            c_wndDevision = value
        End Set
    End Property

    ''' <summary>
    ''' Kept as an Integer so LoadInfo and SaveSQL handle a plain number; CType maps it to the enum
    ''' without checking that it is a named member.
    ''' </summary>
    Public Property Destination() As NaryadDiscountType.Destinations
        Get
            Return CType(c_wndDestination, NaryadDiscountType.Destinations)
        End Get
        Set(ByVal value As NaryadDiscountType.Destinations)
            c_wndDestination = CInt(value)
        End Set
    End Property

    Public Property [Type]() As Integer
        Get
            Return c_wndType
        End Get
        Set(ByVal value As Integer)
            c_wndType = value
        End Set
    End Property

    Public Property Entry() As Integer
        Get
            Return c_wndEntry
        End Get
        Set(ByVal value As Integer)
            c_wndEntry = value
        End Set
    End Property

    Public Property StartMode() As Integer
        Get
            Return c_wndStartMode
        End Get
        Set(ByVal value As Integer)
            c_wndStartMode = value
        End Set
    End Property

    Public Property StartValue() As Double
        Get
            Return c_wndStartValue
        End Get
        Set(ByVal value As Double)
            c_wndStartValue = value
        End Set
    End Property

    Public Property Sum() As Double
        Get
            Return c_wndSum
        End Get
        Set(ByVal value As Double)
            c_wndSum = value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return c_wndDescription
        End Get
        Set(ByVal value As String)
            c_wndDescription = value
        End Set
    End Property

    Public Property Link() As Guid
        Get
            Return c_wndLink
        End Get
        Set(ByVal value As Guid)
            c_wndLink = value
        End Set
    End Property

    Public Property Source() As Integer
        Get
            Return c_wndSource
        End Get
        Set(ByVal value As Integer)
            c_wndSource = value
        End Set
    End Property

    Public Property Locked() As Boolean
        Get
            Return c_wndLocked
        End Get
        Set(ByVal value As Boolean)
            c_wndLocked = value
        End Set
    End Property

    ''' <summary>
    ''' The setter copies value's markup into the existing document instead of replacing the
    ''' reference, so the getter keeps returning the same XmlDocument instance; c_wndEx must already
    ''' exist and value must not be Nothing.
    ''' </summary>
    Public Property Ex() As System.Xml.XmlDocument
        Get
            Return c_wndEx
        End Get
        Set(ByVal value As System.Xml.XmlDocument)
            c_wndEx.InnerXml = value.InnerXml
        End Set
    End Property

    ''' <summary>
    ''' Creates the named child under data on first use, then sets its text; e.g. SetEx("note",
    ''' "120") on &lt;data /&gt; gives &lt;data&gt;&lt;note&gt;120&lt;/note&gt;&lt;/data&gt;, and a
    ''' second call with the same name only replaces the text.
    ''' </summary>
    Public Sub SetEx(ByVal name As String, ByVal value As String)
        If c_wndEx("data")(name) Is Nothing Then c_wndEx("data").AppendChild(c_wndEx.CreateElement(name))
        c_wndEx("data")(name).InnerText = value
    End Sub

    ''' <summary>
    ''' Returns def when data has no child of that name, otherwise that child's text, typed as
    ''' Object.
    ''' </summary>
    Public Function GetEx(ByVal name As String, Optional ByVal def As String = "") As Object
        If c_wndEx("data")(name) Is Nothing Then
            Return def
        Else
            Return c_wndEx("data")(name).InnerText
        End If
    End Function

    Public Property Author() As String
        Get
            Return c_wndAuthor
        End Get
        Set(ByVal value As String)
            c_wndAuthor = value
        End Set
    End Property

    Public Property Created() As DateTime
        Get
            Return c_wndCreated
        End Get
        Set(ByVal value As DateTime)
            c_wndCreated = value
        End Set
    End Property

    ''' <summary>
    ''' Delegates to the NaryadDiscountType selected by Type, passing this object; the result is
    ''' whatever that type's Edit returns.
    ''' </summary>
    Friend Function Edit() As Boolean
        Return GetDefinition().Edit(Me)
    End Function

    ''' <summary>
    ''' Copies every column of the reader's current row into the fields by name, so the reader must
    ''' already be positioned on a row; only wndLink is checked for DBNull.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As SessionReader)
        c_wndID = reader.item("wndID")
        c_wndGUID = reader.item("wndGUID")
        c_wndNaryad = reader.item("wndNaryad")
        c_wndDevision = reader.item("wndDevision")
        c_wndDestination = reader.item("wndDestination")
        c_wndType = reader.item("wndType")
        c_wndEntry = reader.item("wndEntry")
        c_wndStartMode = reader.item("wndStartMode")
        c_wndStartValue = reader.item("wndStartValue")
        c_wndSum = reader.item("wndSum")
        c_wndDescription = reader.item("wndDescription")
        If IsDBNull(reader.item("wndLink")) = False Then
            c_wndLink = reader.item("wndLink")
        Else
            c_wndLink = Nothing
        End If
        c_wndSource = reader.item("wndSource")
        c_wndLocked = reader.item("wndLocked")
        ' A new document is built on every load so that Reload replaces the previous XML instead
        ' of merging into it.
        c_wndEx = New System.Xml.XmlDocument
        c_wndEx.LoadXml(reader.item("wndEx"))
        c_wndAuthor = reader.item("wndAuthor")
        c_wndCreated = reader.item("wndCreated")

    End Sub

    ''' <summary>
    ''' For callers that iterate a result set themselves and pass a reader already on a row; IsNew
    ''' stays False.
    ''' </summary>
    Public Sub New(ByVal reader As SessionReader)
        LoadInfo(reader)

    End Sub
    Public Sub New(ByVal id As Integer)
        ' id 0 marks a new, unsaved row with an empty <data /> document; any other id is looked up
        ' by wndID and only the first row is loaded. If the query is not OK or finds no row, the
        ' object keeps its defaults, with IsNew False and no Ex document.
        If id = 0 Then
            c_IsNew = True

            c_wndEx = New System.Xml.XmlDocument
            c_wndEx.LoadXml("<data />")
        Else
            PublicData.Session.ExecuteReader(String.Format("SELECT * FROM [WorkNaryadDiscounts] WHERE wndID = {0}", id), Sub(e As Session.ReaderArgs)
                                                                                                                         If e.IsOk Then
                                                                                                                             If e.Reader.Read Then
                                                                                                                                 LoadInfo(e.Reader)
                                                                                                                             End If
                                                                                                                         End If
                                                                                                                     End Sub, 60)
        End If

    End Sub
    ''' <summary>
    ''' Re-reads the row by the stored c_wndID and replaces all fields; skipped for unsaved objects
    ''' because they have no row yet. Entrys is not refreshed here.
    ''' </summary>
    Public Sub [Reload]()
        If IsNew = False Then
            PublicData.Session.ExecuteReader(String.Format("SELECT * FROM [WorkNaryadDiscounts] WHERE wndID = {0}", c_wndID), Sub(e As Session.ReaderArgs)
                                                                                                                                  If e.IsOk Then
                                                                                                                                      If e.Reader.Read Then
                                                                                                                                          LoadInfo(e.Reader)
                                                                                                                                      End If
                                                                                                                                  End If
                                                                                                                              End Sub, 60)
        End If
    End Sub
    Public Sub New(ByVal id As Guid)
        ' A Guid equal to Nothing marks a new row, like id 0 above; otherwise the row is matched
        ' on wndGUID.
        If id = Nothing Then
            c_IsNew = True

            c_wndEx = New System.Xml.XmlDocument
            c_wndEx.LoadXml("<data />")
        Else
            PublicData.Session.ExecuteReader(String.Format("SELECT * FROM [WorkNaryadDiscounts] WHERE wndGUID = '{0}'", id), Sub(e As Session.ReaderArgs)
                                                                                                                                 If e.IsOk Then
                                                                                                                                     If e.Reader.Read Then
                                                                                                                                         LoadInfo(e.Reader)
                                                                                                                                     End If
                                                                                                                                 End If
                                                                                                                             End Sub, 60)
        End If

    End Sub
    ''' <summary>
    ''' SaveSQL is built first while c_IsNew still selects INSERT or UPDATE; success is judged only
    ''' by PublicData.Session.LastException being Nothing after the call.
    ''' </summary>
    Public Function Save() As Boolean
        Dim code As String = SaveSQL()
        If c_IsNew Then
            ' The INSERT and SELECT @@IDENTITY run as one batch, so the scalar is the identity
            ' generated by that insert and becomes ID. c_IsNew is cleared only on success, so a
            ' failed save is retried as an INSERT.
            c_wndID = PublicData.Session.ExecuteScalar(String.Format("{0} SELECT @@IDENTITY", code), False, Nothing)
            If PublicData.Session.LastException Is Nothing Then
                c_IsNew = False

                Return True
            Else
                Return False
            End If
        Else
            ' Updates use Execute without reading a result, since the ID is already known.
            PublicData.Session.Execute(code, False, Nothing)
            If PublicData.Session.LastException Is Nothing Then
                Return True
            Else
                Return False
            End If
        End If
    End Function
    ''' <summary>
    ''' Builds the statement without running it: an INSERT for new objects or an UPDATE keyed on
    ''' wndID. wndID is not in the column list, and wndAuthor and wndCreated, though read by
    ''' LoadInfo, are not written here.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim collection As New SQL.classSQLCollection
        With collection
            .Add("wndGUID", c_wndGUID, False)
            .Add("wndNaryad", c_wndNaryad, False)
            .Add("wndDevision", c_wndDevision, False)
            .Add("wndDestination", c_wndDestination, False)
            .Add("wndType", c_wndType, False)
            .Add("wndEntry", c_wndEntry, False)
            .Add("wndStartMode", c_wndStartMode, False)
            .Add("wndStartValue", c_wndStartValue, False)
            .Add("wndSum", c_wndSum, False)
            .Add("wndDescription", c_wndDescription, False)
            .Add("wndLink", c_wndLink, False)
            .Add("wndSource", c_wndSource, False)
            .Add("wndLocked", c_wndLocked, False)
            ' Ex is stored as its serialized markup.
            .Add("wndEx", c_wndEx.InnerXml, False)
        End With
        Dim query As String = ""
        If c_IsNew Then
            query = String.Format("INSERT INTO [WorkNaryadDiscounts]{0}", collection.InsertData())
        Else
            query = String.Format("UPDATE [WorkNaryadDiscounts]{0} WHERE wndID = {1}", collection.UpdateData(), c_wndID)
        End If
        Return query

    End Function

    ''' <summary>
    ''' Indexes NaryadDiscountType.Types by the stored Type value.
    ''' </summary>
    Public Function GetDefinition() As NaryadDiscountType
        Return NaryadDiscountType.Types(c_wndType)
    End Function

#Region "entrys"

    ''' <summary>
    ''' No constructor or Reload loads this; it stays empty until FillEntrys runs.
    ''' </summary>
    Private c_entrys As New List(Of WorkNaryadDiscountsEntrys)

    ''' <summary>
    ''' Returns the live list, so changes made through it are seen by GetSum and are discarded by
    ''' the next FillEntrys, which clears it.
    ''' </summary>
    Public ReadOnly Property Entrys() As List(Of WorkNaryadDiscountsEntrys)
        Get
            Return c_entrys
        End Get
    End Property

    ''' <summary>
    ''' Clears the list first so repeated calls do not duplicate entries, then adds one
    ''' WorkNaryadDiscountsEntrys per row whose wndeDiscount equals ID. Returns False only when the
    ''' callback reports the query as not OK; zero matching rows still return True with an empty
    ''' list. On an unsaved object ID is 0, so the filter uses 0.
    ''' </summary>
    Public Function FillEntrys() As Boolean
        Dim ret As Boolean = True
        c_entrys.Clear()
        PublicData.Session.ExecuteReader(String.Format("select * from [dbo].[WorkNaryadDiscountsEntrys] where [wndeDiscount] = {0}", ID), Sub(e As Session.ReaderArgs)
                                                                                                                                             If e.IsOk Then
                                                                                                                                                 While e.Read
                                                                                                                                                     c_entrys.Add(New WorkNaryadDiscountsEntrys(e.Reader))
                                                                                                                                                 End While
                                                                                                                                             Else
                                                                                                                                                 ret = False
                                                                                                                                             End If
                                                                                                                                         End Sub, 60)
        Return ret

    End Function

    ''' <summary>
    ''' Totals Sum over entries whose Entry equals id, rounding the running total to 2 decimals
    ''' (midpoints away from zero) after each addition. E.g. entries (Entry 5, 10.5), (Entry 5,
    ''' 2.25) and (Entry 7, 4) give GetSum(5) = 12.75. No match or an empty list gives 0, so
    ''' FillEntrys must run first for stored entries.
    ''' </summary>
    Public Function GetSum(ByVal id As Integer) As Double
        Dim ret As Double = 0
        For Each x As WorkNaryadDiscountsEntrys In c_entrys
            If x.Entry = id Then
                ret = Math.Round(ret + x.Sum, 2, MidpointRounding.AwayFromZero)
            End If
        Next
        Return ret

    End Function

#End Region

End Class
