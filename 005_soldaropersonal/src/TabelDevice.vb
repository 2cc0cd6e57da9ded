' Represents one row of the TabelDevice table: a title, serial, network address and port, plus an
' XML document of extra named settings. Property setters report edits by setting Changed and
' raising IsChanged with the column name, but not while c_Loading is True. Rows come in through
' LoadInfo from a positioned reader. Save runs the INSERT or UPDATE built by SaveSQL, then raises
' ObjectCreated or ObjectSaved when PublicData.Session reports no exception.
Imports System.Data.SqlClient
Imports System.Xml
Imports soldaro.services

Public Class TabelDevice

    ''' <summary>
    ''' prop carries the database column name, such as tdvTitle, not the property name.
    ''' </summary>
    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event ObjectCreated(ByVal sender As Object)
    Public Event ObjectSaved(ByVal sender As Object)

    Public Overrides Function ToString() As String
        Return Title
    End Function


    Dim c_Loading As Boolean = True
    Dim c_Changed As Boolean = False
    Dim c_IsNew As Boolean = False

    Dim c_tdvID As Integer
    Dim c_tdvGUID As Guid = Guid.NewGuid
    Dim c_tdvTitle As String = ""
    Dim c_tdvDevision As Integer = 0
    Dim c_tdvSerial As String = ""
    Dim c_tdvIP As String = ""
    Dim c_tdvPort As Integer = 0
    ''' <summary>
    ''' Holds extra settings as child elements of a data root. It is Nothing until LoadInfo or the
    ''' id-0 constructor creates it.
    ''' </summary>
    Dim c_tdvEx As XmlDocument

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

    Property ID() As Integer
        Get
            Return c_tdvID
        End Get
        Set(ByVal Value As Integer)
            If c_tdvID = Value Then Return
            ' The flag and the event come before the assignment, so IsChanged handlers still read
            ' the old value through the property.
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "tdvID")
            End If
            c_tdvID = Value
        End Set
    End Property

    Property GUID() As Guid
        Get
            Return c_tdvGUID
        End Get
        Set(ByVal Value As Guid)
            If c_tdvGUID = Value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "tdvGUID")
            End If
            c_tdvGUID = Value
        End Set
    End Property

    Property Title() As String
        Get
            Return c_tdvTitle
        End Get
        Set(ByVal Value As String)
            If c_tdvTitle = Value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "tdvTitle")
            End If
            c_tdvTitle = Value
        End Set
    End Property

    Property Serial() As String
        Get
            Return c_tdvSerial
        End Get
        Set(ByVal Value As String)
            If c_tdvSerial = Value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "tdvSerial")
            End If
            c_tdvSerial = Value
        End Set
    End Property

    Property IP() As String
        Get
            Return c_tdvIP
        End Get
        Set(ByVal Value As String)
            If c_tdvIP = Value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "tdvIP")
            End If
            c_tdvIP = Value
        End Set
    End Property

    Property Port() As Integer
        Get
            Return c_tdvPort
        End Get
        Set(ByVal Value As Integer)
            If c_tdvPort = Value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "tdvPort")
            End If
            c_tdvPort = Value
        End Set
    End Property

    Property Ex() As XmlDocument
        Get
            Return c_tdvEx
        End Get
        Set(ByVal Value As XmlDocument)
            ' Compares serialized XML rather than references, so assigning an equal but separate
            ' document counts as no change.
            If c_tdvEx.InnerXml = Value.InnerXml Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "tdvEx")
            End If
            c_tdvEx = Value
        End Set
    End Property

    ''' <summary>
    ''' Creates the named element under data when it is missing, then replaces its text.
    ''' SetEx("mode", "1") on an empty data root gives one mode element with text 1, and a second
    ''' call only changes that text.
    ''' </summary>
    Public Sub SetEx(ByVal name As String, ByVal value As String)
        If c_tdvEx.Item("data").Item(name) Is Nothing Then
            c_tdvEx.Item("data").AppendChild(c_tdvEx.CreateElement(name))
        End If
        c_tdvEx.Item("data").Item(name).InnerText = value
    End Sub

    ''' <summary>
    ''' Returns def when the element is absent. GetEx("mode", "0") gives "0" before any SetEx and
    ''' the stored text afterwards; the value is a String despite the Object return type.
    ''' </summary>
    Public Function GetEx(ByVal name As String, Optional ByVal def As String = "") As Object
        If c_tdvEx.Item("data").Item(name) Is Nothing Then
            Return def
        End If
        Return c_tdvEx.Item("data").Item(name).InnerText
    End Function


    ''' <summary>
    ''' Builds a new XmlDocument from the tdvEx text column, so an Ex reference taken earlier no
    ''' longer belongs to this object.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As services.SessionReader)
        c_tdvID = CType(reader("tdvID"), Integer)
        c_tdvGUID = reader("tdvGUID")
        c_tdvTitle = CType(reader("tdvTitle"), String)
        c_tdvSerial = CType(reader("tdvSerial"), String)
        c_tdvIP = CType(reader("tdvIP"), String)
        c_tdvPort = CType(reader("tdvPort"), Integer)
        c_tdvEx = New XmlDocument
        c_tdvEx.LoadXml(CType(reader("tdvEx"), String))
        c_Loading = False
    End Sub

    Public Sub New(ByVal reader As services.SessionReader)
        LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' An id of 0 creates an unsaved device whose Ex starts as an empty data root, so SetEx and
    ''' GetEx work at once. For any other id with no matching row, the fields keep their defaults
    ''' and Ex stays Nothing.
    ''' </summary>
    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlConnection = Nothing)
        If id = 0 Then
            c_IsNew = True
            c_tdvEx = New XmlDocument
            c_tdvEx.LoadXml("<data />")
            Return
        End If
        Dim reader As services.SessionReader
        reader = PublicData.Session.ExecuteReader("SELECT * FROM [TabelDevice] WHERE tdvID = " & id, , connection)
        If reader.Read Then LoadInfo(reader)
        reader.Close()
    End Sub

    Public Sub Reload()
        If IsNew Then Return
        Dim reader As services.SessionReader
        reader = PublicData.Session.ExecuteReader("SELECT * FROM [TabelDevice] WHERE tdvID = " & c_tdvID)
        If reader.Read Then LoadInfo(reader)
        reader.Close()
    End Sub

    ''' <summary>
    ''' Both branches run the statement with Execute and judge success by LastException. After an
    ''' insert the object leaves the new state and raises ObjectCreated; after an update it raises
    ''' ObjectSaved.
    ''' </summary>
    Public Function Save(Optional ByVal connection As SqlConnection = Nothing) As Boolean
        Dim tSQL As String
        tSQL = SaveSQL()
        If c_IsNew Then
            PublicData.Session.Execute(tSQL, , connection)
            If (PublicData.Session.LastException Is Nothing) Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            End If
            Return False
        End If
        PublicData.Session.Execute(tSQL, , connection)
        If (PublicData.Session.LastException Is Nothing) Then
            c_Changed = False
            RaiseEvent ObjectSaved(Me)
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Ex is stored as its InnerXml string. For a new device, tdvID is appended to the INSERT
    ''' columns with the current ID value; an update finds its row by tdvID in the WHERE clause.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim report As New SQL.classSQLCollection
        With report
            .Add("tdvGUID", c_tdvGUID)
            .Add("tdvTitle", c_tdvTitle)
            .Add("tdvSerial", c_tdvSerial)
            .Add("tdvIP", c_tdvIP)
            .Add("tdvPort", c_tdvPort)
            .Add("tdvEx", c_tdvEx.InnerXml)
        End With
        Dim str As String = ""
        If c_IsNew Then
            report.Add("tdvID", c_tdvID)
            str = "INSERT INTO [TabelDevice]" & report.InsertData() & " SELECT @@IDENTITY"
        Else
            str = "UPDATE [TabelDevice]" & report.UpdateData() & " WHERE tdvID = " & (c_tdvID)
        End If
        Return str
    End Function

End Class
