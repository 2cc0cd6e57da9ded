''' <summary>
''' Holds one row of the DevisionCams table and keeps it in sync with the database through Session.
''' An instance is filled in one of three ways: from a reader already positioned on a row, from a
''' query by integer ID or Guid, or as a new empty record when the key is 0 or an empty Guid.
''' Property setters update private fields and raise the changed flag only when the value differs,
''' and Save sends the INSERT or UPDATE text built by SaveSQL. Free-form extra settings live as
''' child elements of a "data" root in an XmlDocument that is stored as text in the devcEx column.
''' GetSnapshot downloads the image behind the Snapshot URL.
''' </summary>
Public Class DevisionCams
    Private c_Loading As Boolean = True
    ''' <summary>
    ''' Only the property setters set this flag, and only a successful Save clears it; LoadInfo
    ''' writes the fields directly, so loading a row leaves it False.
    ''' </summary>
    Private c_Changed As Boolean = False
    ''' <summary>
    ''' True only for records built from id 0 or an empty Guid; SaveSQL reads it to choose INSERT
    ''' over UPDATE, and a successful insert clears it.
    ''' </summary>
    Private c_IsNew As Boolean = False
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

    Private c_devcID As Integer
    ''' <summary>
    ''' Each instance gets a fresh Guid, but LoadInfo overwrites it, so only new records keep the
    ''' generated value.
    ''' </summary>
    Private c_devcGUID As Guid = Guid.NewGuid
    Private c_devcDevision As Integer
    Private c_devcGroup As String
    Private c_devcTitle As String
    Private c_devcActive As Boolean
    Private c_devcPrivate As Boolean
    Private c_devcSnapshot As String
    Private c_devcStream As String
    ''' <summary>
    ''' SetEx and GetEx expect a root element named "data" and work only on its direct children.
    ''' </summary>
    Private c_devcEx As Xml.XmlDocument

    Public ReadOnly Property ID As Integer
        Get
            Return c_devcID
        End Get
    End Property
    Public Property GUID As Guid
        Get
            Return c_devcGUID
        End Get
        Set(value As Guid)
            ' Comparing first keeps Changed False when the same value is assigned again.
            If c_devcGUID = value Then Exit Property
            c_devcGUID = value
            c_Changed = True
        End Set
    End Property
    Public Property Devision As Integer
        Get
            Return c_devcDevision
        End Get
        Set(value As Integer)
            If c_devcDevision = value Then Exit Property
            c_devcDevision = value
            c_Changed = True
        End Set
    End Property
    Public Property Group As String
        Get
            Return c_devcGroup
        End Get
        Set(value As String)
            ' VB string "=" treats Nothing and "" as equal, so replacing a Nothing group with ""
            ' does not mark the record changed.
            If c_devcGroup = value Then Exit Property
            c_devcGroup = value
            c_Changed = True
        End Set
    End Property
    Public Property Title As String
        Get
            Return c_devcTitle
        End Get
        Set(value As String)
            If c_devcTitle = value Then Exit Property
            c_devcTitle = value
            c_Changed = True
        End Set
    End Property
    Public Property Active As Boolean
        Get
            Return c_devcActive
        End Get
        Set(value As Boolean)
            If c_devcActive = value Then Exit Property
            c_devcActive = value
            c_Changed = True
        End Set
    End Property
    Public Property [Private] As Boolean
        Get
            Return c_devcPrivate
        End Get
        Set(value As Boolean)
            If c_devcPrivate = value Then Exit Property
            c_devcPrivate = value
            c_Changed = True
        End Set
    End Property
    Public Property Snapshot As String
        Get
            Return c_devcSnapshot
        End Get
        Set(value As String)
            If c_devcSnapshot = value Then Exit Property
            c_devcSnapshot = value
            c_Changed = True
        End Set
    End Property
    Public Property Stream() As String
        Get
            Return c_devcStream
        End Get
        Set(value As String)
            If c_devcStream = value Then Exit Property
            c_devcStream = value
            c_Changed = True
        End Set
    End Property
    Public Property Ex As Xml.XmlDocument
        Get
            Return c_devcEx
        End Get
        Set(value As Xml.XmlDocument)
            ' The serialized XML text is compared, so assigning a different document with
            ' identical content does not mark the record changed.
            If c_devcEx.InnerXml = value.InnerXml Then Exit Property
            c_devcEx = value
            c_Changed = True
        End Set
    End Property

    ''' <summary>
    ''' Adds the element if it is missing and then sets its text. For example, SetEx("port", "8080")
    ''' on "&lt;data /&gt;" yields "&lt;data&gt;&lt;port&gt;8080&lt;/port&gt;&lt;/data&gt;". This
    ''' edits the document in place without setting Changed, but Save still writes it because
    ''' SaveSQL always includes devcEx.
    ''' </summary>
    Public Sub SetEx(name As String, value As String)
        If c_devcEx("data").Item(name) Is Nothing Then
            c_devcEx("data").AppendChild(c_devcEx.CreateElement(name))
        End If
        c_devcEx("data").Item(name).InnerText = value
    End Sub

    ''' <summary>
    ''' Item(name) finds the first child element with that name, and def is returned when there is
    ''' none.
    ''' </summary>
    Public Function GetEx(name As String, Optional def As String = "")
        If c_devcEx("data").Item(name) Is Nothing Then
            Return def
        Else
            Return c_devcEx("data").Item(name).InnerText
        End If
    End Function

    ''' <summary>
    ''' The reader is late-bound, so every column name here must exist in the result set. The fields
    ''' are written directly, bypassing the setters and the changed check.
    ''' </summary>
    Private Sub LoadInfo(reader)
        c_devcID = reader("devcID")
        c_devcGUID = reader("devcGUID")
        c_devcDevision = reader("devcDevision")
        c_devcGroup = reader("devcGroup")
        c_devcTitle = reader("devcTitle")
        c_devcActive = reader("devcActive")
        c_devcPrivate = reader("devcPrivate")
        c_devcSnapshot = reader("devcSnapshot")
        c_devcStream = reader("devcStream")

        ' A fresh document replaces any earlier one, so Reload fully overwrites the previous Ex
        ' content. LoadXml throws if the column does not hold well-formed XML.
        c_devcEx = New Xml.XmlDocument
        c_devcEx.LoadXml(reader("devcEx"))

        c_Loading = False
    End Sub

    ''' <summary>
    ''' Used when the caller already owns a reader positioned on a row, as BuildTree in frmCamSelect
    ''' does with joined rows.
    ''' </summary>
    Public Sub New(reader As soldaro.services.SessionReader)
        LoadInfo(reader)
    End Sub
    Public Sub New(reader As soldaro.services.Session.ReaderArgs)
        LoadInfo(reader)
    End Sub
    ''' <summary>
    ''' An id of 0 gives a new record with an empty "&lt;data /&gt;" root, so SetEx and GetEx work
    ''' before the first save. If a nonzero id matches no row, the fields keep their defaults and
    ''' IsNew stays False.
    ''' </summary>
    Public Sub New(id As Integer, Optional connection As SqlClient.SqlConnection = Nothing)
        If id = 0 Then
            c_IsNew = True
            c_devcEx = New Xml.XmlDocument
            c_devcEx.LoadXml("<data />")
        Else
            Session.ExecuteReader("SELECT * FROM [DevisionCams] WHERE devcID = " & id, Sub(sqlReader As soldaro.services.Session.ReaderArgs)
                                                                                           If sqlReader.Read Then LoadInfo(sqlReader)
                                                                                       End Sub, 60)
        End If
    End Sub
    ''' <summary>
    ''' New records are skipped because they have no row yet. LoadInfo leaves c_Changed untouched,
    ''' so a pending changed flag survives a reload.
    ''' </summary>
    Public Sub Reload()
        If IsNew Then Exit Sub
        Session.ExecuteReader("SELECT * FROM [DevisionCams] WHERE devcID = " & c_devcID, Sub(sqlReader As soldaro.services.Session.ReaderArgs)
                                                                                         If sqlReader.Read Then LoadInfo(sqlReader)
                                                                                     End Sub, 60)
    End Sub
    Public Sub New(id As Guid, Optional connection As SqlClient.SqlConnection = Nothing)
        ' For a Guid, comparing with Nothing compares with Guid.Empty.
        If id = Nothing Then
            c_IsNew = True
            c_devcEx = New Xml.XmlDocument
            c_devcEx.LoadXml("<data />")
        Else
            Session.ExecuteReader("SELECT * FROM [DevisionCams] WHERE devcGUID = '" & id.ToString & "'", Sub(sqlReader As soldaro.services.Session.ReaderArgs)
                                                                                                             If sqlReader.Read Then LoadInfo(sqlReader)
                                                                                                         End Sub, 60)
        End If
    End Sub

    ''' <summary>
    ''' Success is judged only by Session.LastException being Nothing after the call. On failure
    ''' both flags keep their values, so a later Save of a new record issues the INSERT again.
    ''' </summary>
    Public Function Save(Optional connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim SQL As String = SaveSQL()

        If c_IsNew Then
            ' The INSERT text ends with SELECT @@IDENTITY, so the scalar result becomes this
            ' record's ID.
            c_devcID = Session.ExecuteScalar(SQL, , connection)
            If Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                Return True
            Else
                Return False
            End If
        Else
            Session.Execute(SQL, , connection)
            If Session.LastException Is Nothing Then
                c_Changed = False
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Every column except devcID is collected, and the collection supplies the column and value
    ''' fragments. The text can be built without running it, and the UPDATE form is keyed by the
    ''' current devcID.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim SQL As New soldaro.services.SQL.classSQLCollection
        With SQL
            .Add("devcGUID", c_devcGUID)
            .Add("devcDevision", c_devcDevision)
            .Add("devcGroup", c_devcGroup)
            .Add("devcTitle", c_devcTitle)
            .Add("devcActive", c_devcActive)
            .Add("devcPrivate", c_devcPrivate)
            .Add("devcSnapshot", c_devcSnapshot)
            .Add("devcStream", c_devcStream)
            .Add("devcEx", c_devcEx.InnerXml)
        End With

        Dim SQLs As String = ""
        If c_IsNew Then
            SQLs = "INSERT INTO [DevisionCams]" & SQL.InsertData & " SELECT @@IDENTITY"
        Else
            SQLs = "UPDATE [DevisionCams]" & SQL.UpdateData & " WHERE devcID = " & c_devcID
        End If

        Return SQLs
    End Function

    Public Function GetSnapshot(Optional fullsize As Boolean = False) As Bitmap
        Dim cs As New System.Net.WebClient()
        Dim url As String = Snapshot
        ' The flag is appended with "&" when the URL already has a query and with "?" otherwise. A
        ' snapshot ending in "?a=1" becomes "?a=1&fullsize=1", and one with no query gets
        ' "?fullsize=1". Uri requires an absolute address here.
        If fullsize Then
            Dim sn As New Uri(Snapshot)
            If sn.Query <> "" Then
                url &= "&"
            Else
                url &= "?"
            End If

            url &= "fullsize=1"
        End If

        Dim imgData() As Byte
        ' Finally disposes the WebClient even when the download throws; the exception still
        ' reaches the caller.
        Try
            imgData = cs.DownloadData(url)
        Finally
            cs.Dispose()
        End Try
        ' The stream is not closed because an image created with Image.FromStream needs its stream
        ' for as long as the image lives.
        Dim sm As New IO.MemoryStream(imgData)
        sm.Seek(0, IO.SeekOrigin.Begin)

        Dim b As Bitmap = Image.FromStream(sm)
        imgData = Nothing
        cs = Nothing
        Return b
    End Function
End Class
