' Holds one row of the DataReports table in memory and writes it back. An instance is filled by a
' constructor that queries by integer ID or GUID, or from a reader already positioned on a row. An
' ID of 0 or an empty GUID instead yields a new, unsaved object with an empty <data /> settings
' document. Setters raise the Changed flag, and Save turns the fields into an INSERT or UPDATE
' through SaveSQL, runs it through Session and clears the flags on success. The report's parameter
' rows are loaded separately by FillParams, and editing is handed to a form.
Imports System.Xml
Imports System.Data.SqlClient
Imports soldaro.services

Public Class DataReports
    ''' <summary>
    ''' Values stored in the drepMode column; the field behind Mode keeps them as a plain Integer.
    ''' </summary>
    Public Enum Modes
        TableExport = 0
        TemplateFill = 1
    End Enum

    Private c_Loading As Boolean = True
    ''' <summary>
    ''' Set by any setter that actually changes a value, and cleared only by a successful Save.
    ''' </summary>
    Private c_Changed As Boolean = False
    ''' <summary>
    ''' True only for objects built from ID 0 or an empty GUID; it decides whether SaveSQL emits an
    ''' INSERT or an UPDATE.
    ''' </summary>
    Private c_IsNew As Boolean = False

    'Свойства объекта
    Private c_drepID As Integer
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
            Return c_drepID
        End Get
    End Property
    Private c_drepGUID As Guid = Guid.NewGuid()
    Public Property GUID As Guid
        Get
            Return c_drepGUID
        End Get
        Set(value As Guid)
            If c_drepGUID <> value Then
                c_drepGUID = value
                c_Changed = True
            End If
        End Set
    End Property
    Private c_drepTitle As String = "Новая выгрузка данных"
    Public Property Title As String
        Get
            Return c_drepTitle
        End Get
        Set(value As String)
            If c_drepTitle <> value Then
                c_drepTitle = value
                c_Changed = True
            End If
        End Set
    End Property
    ''' <summary>
    ''' Extra settings kept as XML under a root element named data, read and written by name through
    ''' SetEx and GetEx. The setter compares serialized text, so assigning a different document with
    ''' identical XML does not mark the object changed.
    ''' </summary>
    Private c_drepEx As XmlDocument
    Public Property Ex As XmlDocument
        Get
            Return c_drepEx
        End Get
        Set(value As XmlDocument)
            If c_drepEx.InnerXml <> value.InnerXml Then
                c_drepEx = value
                c_Changed = True
            End If
        End Set
    End Property
    ''' <summary>
    ''' Creates the child element on first use, then overwrites its text; e.g. SetEx("sep", ";") on
    ''' "&lt;data /&gt;" gives "&lt;data&gt;&lt;sep&gt;;&lt;/sep&gt;&lt;/data&gt;". The name must be
    ''' a valid XML element name or CreateElement throws.
    ''' </summary>
    Public Sub SetEx(name As String, value As String)
        If c_drepEx("data")(name) Is Nothing Then c_drepEx("data").AppendChild(c_drepEx.CreateElement(name))
        c_drepEx("data")(name).InnerText = value
    End Sub
    ''' <summary>
    ''' Returns def only when the element has never been set, so GetEx("x", "none") on "&lt;data
    ''' /&gt;" yields "none"; an element that exists with empty text returns "".
    ''' </summary>
    Public Function GetEx(name As String, Optional def As String = "")
        If c_drepEx("data")(name) Is Nothing Then Return def Else Return c_drepEx("data")(name).InnerText
    End Function
    Private c_drepSQL As String = ""
    Public Property SQL As String
        Get
            Return c_drepSQL
        End Get
        Set(value As String)
            If c_drepSQL <> value Then
                c_drepSQL = value
                c_Changed = True
            End If
        End Set
    End Property
    ''' <summary>
    ''' Defaults to the login of the current session user, so a new report is credited to whoever
    ''' creates it.
    ''' </summary>
    Private c_drepAuthor As String = Session.CurrentLogin.Login
    Public Property Author As String
        Get
            Return c_drepAuthor
        End Get
        Set(value As String)
            If c_drepAuthor <> value Then
                c_drepAuthor = value
                c_Changed = True
            End If
        End Set
    End Property
    Private c_drepMode As Integer = 0
    ''' <summary>
    ''' Unlike the other setters, this one marks the object changed even when the same mode is
    ''' assigned again.
    ''' </summary>
    Public Property Mode As Modes
        Get
            Return c_drepMode
        End Get
        Set(value As Modes)
            c_drepMode = value
            c_Changed = True
        End Set
    End Property

    ''' <summary>
    ''' Copies every column of the reader's current row into the fields and rebuilds Ex from the
    ''' stored XML text; the caller must already have advanced the reader with Read. Changed is not
    ''' touched, so a freshly loaded object reports no changes.
    ''' </summary>
    Private Sub LoadInfo(reader As SessionReader)
        c_drepID = reader("drepID")
        c_drepGUID = CType(reader("drepGUID"), Guid)
        c_drepTitle = reader("drepTitle")
        c_drepEx = New XmlDocument
        c_drepEx.LoadXml(reader("drepEx"))
        c_drepSQL = reader("drepSQL")
        c_drepAuthor = reader("drepAuthor")
        c_drepMode = reader("drepMode")
        c_Loading = False
    End Sub
    'Конструктор
    Public Sub New(reader As SessionReader)
        LoadInfo(reader)
    End Sub
    ''' <summary>
    ''' If the query finds no row, the object keeps its defaults with ID 0, IsNew False and Ex
    ''' unset; the reader is closed either way.
    ''' </summary>
    Public Sub New(id As Integer, Optional connection As SqlConnection = Nothing)
        If id = 0 Then
            c_IsNew = True
            c_drepEx = New XmlDocument
            c_drepEx.LoadXml("<data />")
        Else
            Dim reader = Session.ExecuteReader("SELECT * FROM [DataReports] WHERE drepID = " & id, False, connection)
            If reader.Read() Then LoadInfo(reader)
            reader.Close()

        End If
    End Sub

    Public Sub Reload()
        ' Only saved objects are reloaded, always over the default connection; local edits are
        ' overwritten by the stored values, but Changed keeps its previous value.
        If IsNew Then Exit Sub
        Dim reader = Session.ExecuteReader("SELECT * FROM [DataReports] WHERE drepID = " & c_drepID, False, Nothing)
        If reader.Read() Then LoadInfo(reader)
        reader.Close()
    End Sub


    Public Sub New(id As Guid, Optional connection As SqlConnection = Nothing)
        ' For a Guid, comparing with Nothing tests for Guid.Empty.
        If id = Nothing Then
            c_IsNew = True
            c_drepEx = New XmlDocument
            c_drepEx.LoadXml("<data />")
        Else
            Dim reader = Session.ExecuteReader("SELECT * FROM [DataReports] WHERE drepGUID = '" & id.ToString() & "'", False, connection)
            If reader.Read() Then LoadInfo(reader)
            reader.Close()

        End If
    End Sub

    'Методы
    Public Function Save(Optional connection As SqlConnection = Nothing) As Boolean
        ' For a new object the statement ends with SELECT @@IDENTITY, so ExecuteScalar returns the
        ' generated drepID, which is stored before the error check. Success means
        ' Session.LastException is Nothing after the call; otherwise False is returned and IsNew
        ' and Changed stay as they were.
        Dim sqlText As String = SaveSQL()

        If c_IsNew Then
            c_drepID = Session.ExecuteScalar(sqlText, False, connection)
            If Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                Return True
            Else
                Return False
            End If
        Else
            Session.Execute(sqlText, False, connection)
            If Session.LastException Is Nothing Then
                c_Changed = False
                Return True
            Else
                Return False
            End If
        End If

    End Function
    ''' <summary>
    ''' The column list holds GUID, title, Ex, SQL and mode; the ID appears only in the WHERE clause
    ''' of the UPDATE.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim sqlc As New soldaro.services.SQL.classSQLCollection

        With sqlc
            .Add("drepGUID", c_drepGUID, False)
            .Add("drepTitle", c_drepTitle, False)
            .Add("drepEx", c_drepEx.InnerXml, False)
            .Add("drepSQL", c_drepSQL, False)
            .Add("drepMode", c_drepMode, False)
        End With

        Dim sqlText As String = ""

        If c_IsNew Then
            sqlText = "INSERT INTO [DataReports]" & sqlc.InsertData() & " SELECT @@IDENTITY"
        Else
            sqlText = "UPDATE [DataReports]" & sqlc.UpdateData() & " WHERE drepID = " & c_drepID
        End If
        Return sqlText
    End Function

#Region "Params"
    ''' <summary>
    ''' Stays empty until FillParams is called. The property hands out this same list, so callers
    ''' that add or remove items change the report's parameter set in memory.
    ''' </summary>
    Private c_params As New List(Of DataReportsParams)
    Public ReadOnly Property Params As List(Of DataReportsParams)
        Get
            Return c_params
        End Get
    End Property
    Public Sub FillParams()
        c_params.Clear()
        ' Rows come sorted by position, then by title. The current ID is used as is, so for an
        ' unsaved report it matches rows whose drpmReport is 0.
        Dim reader = Session.ExecuteReader("select * from [dbo].[DataReportsParams] where drpmReport = " & ID & " order by drpmPos, drpmTitle", False, Nothing)
        While reader.Read()
            c_params.Add(New DataReportsParams(reader))
        End While
        reader.Close()
    End Sub
#End Region
    ''' <summary>
    ''' Returns whatever frmDataReport.Edit reports for this object.
    ''' </summary>
    Public Function Edit() As Boolean
        Dim frm As New frmDataReport

        Return frm.Edit(Me)

    End Function
End Class
