' Maps rows of the WorkPostControl and WorkPostControllers tables to editable objects that share
' one pattern. Each object is built from an open SessionReader, an integer ID or a GUID. An ID of
' 0 or an unset GUID gives a new object with an empty <data /> document, and any other key loads
' the matching row through LoadInfo. Save gets INSERT or UPDATE text from SaveSQL, runs it through
' Session and judges success by Session.LastException. Free-form extra values live as child
' elements of the Ex document's data root and are read and written with GetEx and SetEx.
Imports System.Data.SqlClient
Imports soldaro.services : Imports soldaro.services.SQL
Imports System.Xml

''' <summary>
''' One WorkPostControl row: Controller, Post, Cam, a rectangle given by X, Y, Width and Height, an
''' Interval, an hour window and a Manager, plus the Ex document.
''' </summary>
Public Class WorkPostControl
    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    ''' <summary>
    ''' Set only by the constructors that get an ID of 0 or an unset GUID; SaveSQL uses it to choose
    ''' INSERT over UPDATE, and Save clears it after a successful insert.
    ''' </summary>
    Private c_IsNew As Boolean = False

    Private c_wpcID As Integer
    ''' <summary>
    ''' Starts as a fresh GUID so a new record is saved with its own GUID even if the property is
    ''' never set; LoadInfo replaces it with the stored value.
    ''' </summary>
    Private c_wpcGUID As Guid = Guid.NewGuid
    Private c_wpcController As Integer = 0
    Private c_wpcPost As Integer = 0
    Private c_wpcCam As Integer = 0
    Private c_wpcX As Integer = 0
    Private c_wpcY As Integer = 0
    Private c_wpcWidth As Integer = 0
    Private c_wpcHeight As Integer = 0
    ''' <summary>
    ''' These defaults (Interval 30, HourBegin 8, HourEnd 19) only survive on new objects, because
    ''' LoadInfo overwrites every field from the row.
    ''' </summary>
    Private c_wpcInterval As Integer = 30
    Private c_wpcHourBegin As Integer = 8
    Private c_wpcHourEnd As Integer = 19
    ''' <summary>
    ''' Stays Nothing until LoadInfo runs or a new-object constructor creates &lt;data /&gt;, so a
    ''' keyed constructor whose query finds no row leaves Ex, GetEx, SetEx and SaveSQL without a
    ''' document.
    ''' </summary>
    Private c_wpcEx As XmlDocument
    Private c_wpcManager As Integer = 0

#Region "Public Property"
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

    ReadOnly Property ID As Integer
        Get
            Return c_wpcID
        End Get
    End Property

    ''' <summary>
    ''' Creates a new frmPostControlLink on each call and returns that form's Edit result for this
    ''' instance.
    ''' </summary>
    Public Function Edit() As Boolean
        Dim p As New frmPostControlLink
        Return (p.Edit(Me))
    End Function

    Public Property GUID As Guid
        Get
            Return c_wpcGUID
        End Get
        Set(ByVal value As Guid)
            ' Each setter stores the value only when it differs and has no other side effect.
            If c_wpcGUID <> value Then
                c_wpcGUID = value
            End If
        End Set
    End Property

    Public Property Controller As Integer
        Get
            Return c_wpcController
        End Get
        Set(value As Integer)
            If c_wpcController <> value Then
                c_wpcController = value
            End If
        End Set
    End Property

    Public Property Post As Integer
        Get
            Return c_wpcPost
        End Get
        Set(ByVal value As Integer)
            If c_wpcPost = value Then Exit Property
            c_wpcPost = value
        End Set
    End Property

    Public Property Cam As Integer
        Get
            Return c_wpcCam
        End Get
        Set(ByVal value As Integer)
            If c_wpcCam = value Then Exit Property
            c_wpcCam = value
        End Set
    End Property

    Public Property X As Integer
        Get
            Return c_wpcX
        End Get
        Set(ByVal value As Integer)
            If c_wpcX = value Then Exit Property
            c_wpcX = value
        End Set
    End Property

    Public Property Y As Integer
        Get
            Return c_wpcY
        End Get
        Set(ByVal value As Integer)
            If c_wpcY = value Then Exit Property
            c_wpcY = value
        End Set
    End Property

    Public Property Width As Integer
        Get
            Return c_wpcWidth
        End Get
        Set(ByVal value As Integer)
            If c_wpcWidth = value Then Exit Property
            c_wpcWidth = value
        End Set
    End Property

    Public Property Height As Integer
        Get
            Return c_wpcHeight
        End Get
        Set(ByVal value As Integer)
            If c_wpcHeight = value Then Exit Property
            c_wpcHeight = value
        End Set
    End Property

    Public Property Interval As Integer
        Get
            Return c_wpcInterval
        End Get
        Set(ByVal value As Integer)
            If c_wpcInterval = value Then Exit Property
            c_wpcInterval = value
        End Set
    End Property

    Public Property HourBegin As Integer
        Get
            Return c_wpcHourBegin
        End Get
        Set(ByVal value As Integer)
            If c_wpcHourBegin = value Then Exit Property
            c_wpcHourBegin = value
        End Set
    End Property

    Public Property HourEnd As Integer
        Get
            Return c_wpcHourEnd
        End Get
        Set(ByVal value As Integer)
            If c_wpcHourEnd = value Then Exit Property
            c_wpcHourEnd = value
        End Set
    End Property

    Public Property Manager As Integer
        Get
            Return c_wpcManager
        End Get
        Set(value As Integer)
            c_wpcManager = value
        End Set
    End Property

    Property Ex As XmlDocument
        Get
            Return c_wpcEx
        End Get
        Set(ByVal value As XmlDocument)
            ' Compares the serialized XML, so a document with identical content keeps the current
            ' instance; both the current document and value must be non-Nothing for the comparison
            ' to run.
            If c_wpcEx.InnerXml = value.InnerXml Then Exit Property
            c_wpcEx = value
        End Set
    End Property

    ''' <summary>
    ''' Finds the root element named "data", appends a child called name if it has none, then
    ''' replaces its text; for example, SetEx("a","1") on &lt;data /&gt; gives
    ''' &lt;data&gt;&lt;a&gt;1&lt;/a&gt;&lt;/data&gt;, and a second call only changes the text. name
    ''' must be a legal XML element name or CreateElement throws.
    ''' </summary>
    Public Sub SetEx(name As String, value As String)
        If c_wpcEx("data")(name) Is Nothing Then c_wpcEx("data").AppendChild(c_wpcEx.CreateElement(name))
        c_wpcEx("data")(name).InnerText = value
    End Sub
    ''' <summary>
    ''' def is returned only when the element is absent; an element that exists but is empty returns
    ''' "". The result is always a String despite the Object return type.
    ''' </summary>
    Public Function GetEx(name As String, Optional def As String = "") As Object
        If c_wpcEx("data")(name) Is Nothing Then Return def
        Return c_wpcEx("data")(name).InnerText
    End Function
#End Region

#Region "BaseFunctions"
    ''' <summary>
    ''' Reads every column by name from the row the reader is currently on, so the caller must
    ''' already have had Read return True. The Ex document is rebuilt from the stored XML text,
    ''' replacing any earlier document.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As SessionReader)
        c_wpcID = reader("wpcID")
        c_wpcGUID = reader("wpcGUID")
        c_wpcController = reader("wpcController")
        c_wpcPost = reader("wpcPost")
        c_wpcCam = reader("wpcCam")
        c_wpcX = reader("wpcX")
        c_wpcY = reader("wpcY")
        c_wpcWidth = reader("wpcWidth")
        c_wpcHeight = reader("wpcHeight")
        c_wpcInterval = reader("wpcInterval")
        c_wpcHourBegin = reader("wpcHourBegin")
        c_wpcHourEnd = reader("wpcHourEnd")
        c_wpcEx = New XmlDocument : c_wpcEx.LoadXml(reader("wpcEx"))
        c_wpcManager = reader("wpcManager")

        c_Loading = False
    End Sub

    ''' <summary>
    ''' The caller owns the reader: it must already be positioned on a row, and it is not closed
    ''' here. c_IsNew stays False, so a later Save runs an UPDATE.
    ''' </summary>
    Public Sub New(ByVal reader As SessionReader)
        Call LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' With a non-zero id and no matching row, the fields keep their defaults and c_IsNew stays
    ''' False, so the object is neither loaded nor marked new. connection is passed through to
    ''' Session as given, including Nothing.
    ''' </summary>
    Sub New(ByVal id As Integer, Optional ByVal connection As SqlConnection = Nothing)
        If id = 0 Then
            c_IsNew = True
            c_wpcEx = New XmlDocument : c_wpcEx.LoadXml("<data />")
        Else
            Dim reader As SessionReader = Session.ExecuteReader(String.Format("SELECT * FROM [WorkPostControl] WHERE wpcID = {0}", id), False, connection)
            If reader.Read Then
                Call LoadInfo(reader)
            End If
            ' The reader is closed whether or not a row was found.
            reader.Close()
        End If
    End Sub

    ''' <summary>
    ''' Does nothing for unsaved objects. Otherwise it re-reads the row by c_wpcID, discarding
    ''' unsaved property changes, and always passes Nothing as the connection.
    ''' </summary>
    Public Sub Reload()
        If IsNew Then Exit Sub

        Dim reader As SessionReader = Session.ExecuteReader(String.Format("SELECT * FROM [WorkPostControl] WHERE wpcID = {0}", c_wpcID), False, Nothing)
        If reader.Read Then
            Call LoadInfo(reader)
        End If
        reader.Close()
    End Sub

    ''' <summary>
    ''' Same flow as the integer constructor, but it matches on the quoted wpcGUID column; comparing
    ''' with Nothing tests for the default Guid value.
    ''' </summary>
    Sub New(ByVal id As Guid, Optional ByVal connection As SqlConnection = Nothing)
        If id = Nothing Then
            c_IsNew = True
            c_wpcEx = New XmlDocument : c_wpcEx.LoadXml("<data />")
        Else
            Dim reader As SessionReader = Session.ExecuteReader(String.Format("SELECT * FROM [WorkPostControl] WHERE wpcGUID = '{0}'", id), False, connection)
            If reader.Read Then
                Call LoadInfo(reader)
            End If
            reader.Close()
        End If
    End Sub

    ''' <summary>
    ''' The SQL is built first because SaveSQL reads c_IsNew, which the insert branch clears only
    ''' after success. Success is judged only by Session.LastException being Nothing after the call;
    ''' on failure the flags are left unchanged.
    ''' </summary>
    Public Function Save(Optional ByVal connection As SqlConnection = Nothing) As Boolean
        Dim sSQL As String = SaveSQL()

        If c_IsNew Then
            ' The batch ends in SELECT @@IDENTITY, so the scalar result is the identity generated
            ' by the insert and becomes this object's ID.
            c_wpcID = CInt(Session.ExecuteScalar(sSQL, False, connection))
            If Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                Return True
            Else
                Return False
            End If
        Else
            Session.Execute(sSQL, False, connection)
            If Session.LastException Is Nothing Then
                c_Changed = False
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' wpcID is never added to the column list; it appears only in the UPDATE's WHERE clause,
    ''' because the insert takes it from the database. Ex is stored as its InnerXml string. For an
    ''' existing object with ID 7 the result is "UPDATE [WorkPostControl]" plus UpdateData plus "
    ''' WHERE wpcID = 7".
    ''' </summary>
    Public Function SaveSQL() As String
        Dim SQLCollect As New classSQLCollection
        With SQLCollect
            .Add("wpcGUID", c_wpcGUID, False)
            .Add("wpcController", c_wpcController, False)
            .Add("wpcPost", c_wpcPost, False)
            .Add("wpcCam", c_wpcCam, False)
            .Add("wpcX", c_wpcX, False)
            .Add("wpcY", c_wpcY, False)
            .Add("wpcWidth", c_wpcWidth, False)
            .Add("wpcHeight", c_wpcHeight, False)
            .Add("wpcInterval", c_wpcInterval, False)
            .Add("wpcHourBegin", c_wpcHourBegin, False)
            .Add("wpcHourEnd", c_wpcHourEnd, False)
            .Add("wpcEx", c_wpcEx.InnerXml, False)
            .Add("wpcManager", c_wpcManager, False)
        End With
        Dim sSQL As String = ""

        If c_IsNew Then
            ' The insert and the identity query run in one batch, which lets Save read the new ID
            ' with a single ExecuteScalar call.
            sSQL = String.Format("INSERT INTO [WorkPostControl]{0} SELECT @@IDENTITY", SQLCollect.InsertData)
        Else
            sSQL = String.Format("UPDATE [WorkPostControl]{0} WHERE wpcID = {1}", SQLCollect.UpdateData, c_wpcID)
        End If

        Return sSQL
    End Function

#End Region

End Class

#Region "Work Post Controls"
''' <summary>
''' A WorkPostControllers row with Title, IP and an Ex document. It follows the same load,
''' new-object, Reload and Save rules as WorkPostControl, and Edit hands the object to
''' frmPostController.
''' </summary>
Public Class WorkPostControllers
    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    Private c_IsNew As Boolean = False

    Private c_pcntID As Integer
    Private c_pcntGUID As Guid = Guid.NewGuid
    Private c_pcntTitle As String = ""
    Private c_pcntIP As String = ""
    ''' <summary>
    ''' Like the other Ex field, it is Nothing until LoadInfo runs or a new-object constructor
    ''' creates &lt;data /&gt;.
    ''' </summary>
    Private c_pcntEx As XmlDocument

#Region "Object Properties"

    ReadOnly Property IsNew As Boolean
        Get
            Return c_IsNew
        End Get
    End Property

    ReadOnly Property Changed As Boolean
        Get
            Return c_Changed
        End Get
    End Property

    ReadOnly Property ID As Integer
        Get
            Return c_pcntID
        End Get
    End Property

    Property GUID As Guid
        Get
            Return c_pcntGUID
        End Get
        Set(ByVal value As Guid)
            If c_pcntGUID <> value Then
                c_pcntGUID = value
            End If
        End Set
    End Property

    Property Title As String
        Get
            Return c_pcntTitle
        End Get
        Set(ByVal value As String)
            If c_pcntTitle = value Then Exit Property
            c_pcntTitle = value
        End Set
    End Property

    Property IP As String
        Get
            Return c_pcntIP
        End Get
        Set(ByVal value As String)
            If c_pcntIP = value Then Exit Property
            c_pcntIP = value
        End Set
    End Property

    Property Ex As XmlDocument
        Get
            Return c_pcntEx
        End Get
        Set(ByVal value As XmlDocument)
            ' Equal serialized XML keeps the existing document instance; the current document and
            ' value must both be non-Nothing.
            If c_pcntEx.InnerXml = value.InnerXml Then Exit Property
            c_pcntEx = value
        End Set
    End Property

    Public Function Edit() As Boolean
        Dim p As New frmPostController
        Return (p.Edit(Me))
    End Function

    ''' <summary>
    ''' Finds or creates the named child under the "data" root and sets its text, following the same
    ''' rules as WorkPostControl.SetEx.
    ''' </summary>
    Public Sub SetEx(name As String, value As String)
        If c_pcntEx("data")(name) Is Nothing Then c_pcntEx("data").AppendChild(c_pcntEx.CreateElement(name))
        c_pcntEx("data")(name).InnerText = value
    End Sub
    Public Function GetEx(name As String, Optional def As String = "") As Object
        If c_pcntEx("data")(name) Is Nothing Then Return def
        Return c_pcntEx("data")(name).InnerText
    End Function
#End Region

#Region "BaseFunctions"
    ''' <summary>
    ''' The reader must already be positioned on a row, and the Ex document is rebuilt from the
    ''' stored text.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As SessionReader)
        c_pcntID = reader("pcntID")
        c_pcntGUID = reader("pcntGUID")
        c_pcntTitle = reader("pcntTitle")
        c_pcntIP = reader("pcntIP")
        c_pcntEx = New XmlDocument : c_pcntEx.LoadXml(reader("pcntEx"))

        c_Loading = False
    End Sub

    Public Sub New(ByVal reader As SessionReader)
        Call LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' An id of 0 gives a new object with &lt;data /&gt;; a missing row leaves the defaults in
    ''' place and the object not marked new.
    ''' </summary>
    Sub New(ByVal id As Integer, Optional ByVal connection As SqlConnection = Nothing)
        If id = 0 Then
            c_IsNew = True
            c_pcntEx = New XmlDocument : c_pcntEx.LoadXml("<data />")
        Else
            Dim reader As SessionReader = Session.ExecuteReader(String.Format("SELECT * FROM [WorkPostControllers] WHERE pcntID = {0}", id), False, connection)
            If reader.Read Then
                Call LoadInfo(reader)
            End If
            reader.Close()
        End If
    End Sub

    Public Sub Reload()
        If IsNew Then Exit Sub

        Dim reader As SessionReader = Session.ExecuteReader(String.Format("SELECT * FROM [WorkPostControllers] WHERE pcntID = {0}", c_pcntID), False, Nothing)
        If reader.Read Then
            Call LoadInfo(reader)
        End If
        reader.Close()
    End Sub

    Sub New(ByVal id As Guid, Optional ByVal connection As SqlConnection = Nothing)
        If id = Nothing Then
            c_IsNew = True
            c_pcntEx = New XmlDocument : c_pcntEx.LoadXml("<data />")
        Else
            Dim reader As SessionReader = Session.ExecuteReader(String.Format("SELECT * FROM [WorkPostControllers] WHERE pcntGUID = '{0}'", id), False, connection)
            If reader.Read Then
                Call LoadInfo(reader)
            End If
            reader.Close()
        End If

    End Sub

    Public Function Save(Optional ByVal connection As SqlConnection = Nothing) As Boolean
        Dim sSQL As String = SaveSQL()

        If c_IsNew Then
            c_pcntID = CInt(Session.ExecuteScalar(sSQL, False, connection))
            If Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                Return True
            Else
                Return False
            End If
        Else
            Session.Execute(sSQL, False, connection)
            If Session.LastException Is Nothing Then
                c_Changed = False
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Only GUID, Title, IP and the Ex text are written; pcntID appears only in the UPDATE's WHERE
    ''' clause.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim SQLCollect As New classSQLCollection
        With SQLCollect
            .Add("pcntGUID", c_pcntGUID, False)
            .Add("pcntTitle", c_pcntTitle, False)
            .Add("pcntIP", c_pcntIP, False)
            .Add("pcntEx", c_pcntEx.InnerXml, False)
        End With

        Dim sSQL As String = ""
        If c_IsNew Then
            sSQL = String.Format("INSERT INTO [WorkPostControllers]{0} SELECT @@IDENTITY", SQLCollect.InsertData)
        Else
            sSQL = String.Format("UPDATE [WorkPostControllers]{0} WHERE pcntID = {1}", SQLCollect.UpdateData, c_pcntID)
        End If

        Return sSQL
    End Function
#End Region
End Class
#End Region
