' Holds one row of the DataReportsParams table, a parameter tied to a report through its Report
' column, and writes it back. Instances come from a reader row, as DataReports.FillParams builds
' them, or from a query by integer ID or GUID. An ID of 0 or an empty GUID instead yields a new
' object with an empty <data /> settings document. Setters raise Changed, and Save executes the
' INSERT or UPDATE built by SaveSQL, clearing the flags on success. Behaviour that depends on the
' parameter kind comes from the DataReportParamType found by the Type number and is used by Edit.
Imports System.Xml
Imports System.Data.SqlClient
Imports soldaro.services
Imports DevExpress.Utils
Imports DevExpress.Utils.Design

Public Class DataReportsParams

    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    ''' <summary>
    ''' True only for objects built from ID 0 or an empty GUID; Save clears it once the INSERT
    ''' succeeds.
    ''' </summary>
    Private c_IsNew As Boolean = False

    'Свойства объекта
    Private c_drpmID As Integer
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
            Return c_drpmID
        End Get
    End Property
    Private c_drpmGUID As Guid = Guid.NewGuid()
    Public Property GUID As Guid
        Get
            Return c_drpmGUID
        End Get
        Set(value As Guid)
            If c_drpmGUID <> value Then
                c_drpmGUID = value
                c_Changed = True
            End If
        End Set
    End Property
    ''' <summary>
    ''' drepID of the owning report; DataReports.FillParams selects parameter rows by this value.
    ''' </summary>
    Private c_drpmReport As Integer = 0
    Public Property Report As Integer
        Get
            Return c_drpmReport
        End Get
        Set(value As Integer)
            If c_drpmReport <> value Then
                c_drpmReport = value
                c_Changed = True
            End If
        End Set
    End Property
    Private c_drpmName As String = ""
    Public Property Name As String
        Get
            Return c_drpmName
        End Get
        Set(value As String)
            If c_drpmName <> value Then
                c_drpmName = value
                c_Changed = True
            End If
        End Set
    End Property
    Private c_drpmTitle As String = ""
    Public Property Title As String
        Get
            Return c_drpmTitle
        End Get
        Set(value As String)
            If c_drpmTitle <> value Then
                c_drpmTitle = value
                c_Changed = True
            End If
        End Set
    End Property
    ''' <summary>
    ''' Numeric kind of the parameter; GetDefinition uses its text form as the lookup key.
    ''' </summary>
    Private c_drpmType As Integer = 0
    Public Property Type As Integer
        Get
            Return c_drpmType
        End Get
        Set(value As Integer)
            If c_drpmType <> value Then
                c_drpmType = value
                c_Changed = True
            End If
        End Set
    End Property


    ''' <summary>
    ''' Used together with Title to order a report's parameters when they are loaded, and starts at
    ''' 1 for new objects. The setter marks the object changed even when the value is unchanged.
    ''' </summary>
    Private c_drpmPos As Integer = 1
    Public Property Position As Integer
        Get
            Return c_drpmPos
        End Get
        Set(value As Integer)
            c_drpmPos = value
            c_Changed = True
        End Set
    End Property

    ''' <summary>
    ''' Per-parameter settings under a root element named data, managed by SetEx and GetEx. The
    ''' setter compares serialized XML, so an identical document does not count as a change.
    ''' </summary>
    Private c_drpmEx As XmlDocument
    Public Property Ex As XmlDocument
        Get
            Return c_drpmEx
        End Get
        Set(value As XmlDocument)
            If c_drpmEx.InnerXml <> value.InnerXml Then
                c_drpmEx = value
                c_Changed = True
            End If
        End Set
    End Property
    ''' <summary>
    ''' Adds the child element on first use and then replaces its text; e.g. SetEx("width", "10")
    ''' turns "&lt;data /&gt;" into "&lt;data&gt;&lt;width&gt;10&lt;/width&gt;&lt;/data&gt;". The
    ''' name must be a valid XML element name.
    ''' </summary>
    Public Sub SetEx(name As String, value As String)
        If c_drpmEx("data")(name) Is Nothing Then c_drpmEx("data").AppendChild(c_drpmEx.CreateElement(name))
        c_drpmEx("data")(name).InnerText = value
    End Sub
    ''' <summary>
    ''' Gives def only when the element is absent; an element with empty text returns "".
    ''' </summary>
    Public Function GetEx(name As String, Optional def As String = "")
        If c_drpmEx("data")(name) Is Nothing Then Return def Else Return c_drpmEx("data")(name).InnerText
    End Function

    ''' <summary>
    ''' Plain stored string, loaded and saved like the other columns.
    ''' </summary>
    Private c_drpmLast As String = ""

    Public Property Last As String
        Get
            Return c_drpmLast
        End Get
        Set(value As String)
            If c_drpmLast <> value Then
                c_drpmLast = value
                c_Changed = True
            End If
        End Set
    End Property

    ''' <summary>
    ''' Reads every column of the reader's current row; the caller must have called Read first.
    ''' Changed is not touched, so a loaded object starts out unchanged.
    ''' </summary>
    Private Sub LoadInfo(reader As SessionReader)
        c_drpmID = reader("drpmID")
        c_drpmGUID = CType(reader("drpmGUID"), Guid)
        c_drpmReport = reader("drpmReport")
        c_drpmTitle = reader("drpmTitle")
        c_drpmName = reader("drpmName")
        c_drpmType = reader("drpmType")
        c_drpmEx = New XmlDocument
        c_drpmEx.LoadXml(reader("drpmEx"))
        c_drpmLast = reader("drpmLast")
        c_drpmPos = reader("drpmPos")
        c_Loading = False
    End Sub
    'Конструктор
    Public Sub New(reader As SessionReader)
        LoadInfo(reader)
    End Sub
    Public Sub New(id As Integer, Optional connection As SqlConnection = Nothing)
        ' For ID 0 nothing is queried. Otherwise, if no row matches, the defaults stay in place
        ' with ID 0 and IsNew False, and Ex stays unset.
        If id = 0 Then
            c_IsNew = True
            c_drpmEx = New XmlDocument
            c_drpmEx.LoadXml("<data />")
        Else
            Dim reader = Session.ExecuteReader("SELECT * FROM [DataReportsParams] WHERE drpmID = " & id, False, connection)
            If reader.Read() Then LoadInfo(reader)
            reader.Close()

        End If
    End Sub

    Public Sub Reload()
    ' New objects have nothing to reload. Saved ones are refreshed over the default connection,
    ' and Changed keeps its previous value.
    If IsNew Then Exit Sub
        Dim reader = Session.ExecuteReader("SELECT * FROM [DataReportsParams] WHERE drpmID = " & c_drpmID, False, Nothing)
        If reader.Read() Then LoadInfo(reader)
        reader.Close()
    End Sub

    Public Sub New(id As Guid, Optional connection As SqlConnection = Nothing)
        ' Nothing compared with a Guid means Guid.Empty.
        If id = Nothing Then
            c_IsNew = True
            c_drpmEx = New XmlDocument
            c_drpmEx.LoadXml("<data />")
        Else
            Dim reader = Session.ExecuteReader("SELECT * FROM [DataReportsParams] WHERE drpmGUID = '" & id.ToString() & "'", False, connection)
            If reader.Read() Then LoadInfo(reader)
            reader.Close()

        End If
    End Sub

    'Методы
    Public Function Save(Optional connection As SqlConnection = Nothing) As Boolean
        ' For a new row the statement ends with SELECT @@IDENTITY, so ExecuteScalar yields the new
        ' drpmID, which is stored before the error check. Success means Session.LastException is
        ' Nothing afterwards; otherwise False is returned and IsNew and Changed remain set.
        Dim sql As String = SaveSQL()

        If c_IsNew Then
            c_drpmID = Session.ExecuteScalar(sql, False, connection)
            If Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                Return True
            Else
                Return False
            End If
        Else
            Session.Execute(sql, False, connection)
            If Session.LastException Is Nothing Then
                c_Changed = False
                Return True
            Else
                Return False
            End If
        End If

    End Function
    ''' <summary>
    ''' Every loaded column except drpmID goes into the collection; the ID appears only in the WHERE
    ''' clause of the UPDATE.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim sqlc As New soldaro.services.SQL.classSQLCollection

        With sqlc
            .Add("drpmGUID", c_drpmGUID, False)
            .Add("drpmReport", c_drpmReport, False)
            .Add("drpmName", c_drpmName, False)
            .Add("drpmTitle", c_drpmTitle, False)
            .Add("drpmType", c_drpmType, False)
            .Add("drpmEx", c_drpmEx.InnerXml, False)
            .Add("drpmLast", c_drpmLast, False)
            .Add("drpmPos", c_drpmPos, False)

        End With

        Dim sql As String = ""

        If c_IsNew Then
            sql = "INSERT INTO [DataReportsParams]" & sqlc.InsertData() & " SELECT @@IDENTITY"
        Else
            sql = "UPDATE [DataReportsParams]" & sqlc.UpdateData() & " WHERE drpmID = " & c_drpmID
        End If
        Return sql
    End Function

    ''' <summary>
    ''' Converts Type to its string form for the key, so a Type of 3 is looked up as "3" in
    ''' DataReportParamType.Types.
    ''' </summary>
    Public Function GetDefinition() As DataReportParamType
        Return DataReportParamType.Types(CStr(Type))
    End Function

    ''' <summary>
    ''' The editing result comes from the Config method of this parameter's type definition, which
    ''' receives this object.
    ''' </summary>
    Public Function Edit() As Boolean
    
        Return GetDefinition.Config(Me)

    End Function
End Class
