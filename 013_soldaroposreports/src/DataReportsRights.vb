' Maps one row of the DataReportsRights table to an object that tracks whether it is new or edited
' and writes itself back. The constructors either copy columns from a SessionReader already on a
' row or fetch a row by drrID, with id 0 marking an unsaved record. Property setters raise Changed
' only when the value actually differs. Save builds its statement through SaveSQL, which picks
' INSERT or UPDATE from the IsNew flag, and judges success by Session.LastException after the
' call.
Imports System.Data.SqlClient
Imports soldaro.services

Public Class DataReportsRights

    Private c_Loading As Boolean
    Private c_Changed As Boolean
    ''' <summary>
    ''' True only for a record created with id 0 and not yet saved; Reload skips such a record and
    ''' SaveSQL emits an INSERT for it.
    ''' </summary>
    Private c_IsNew As Boolean


    Private c_drrID As Integer
    Private c_drrGUID As Guid
    Private c_drrLink As Guid
    Private c_drrReport As Integer
    Private c_drrType As Integer
    Private c_drrObject As Integer

    '################################################ BASIC PROPERTIES
    Public ReadOnly Property IsNew() As Boolean
        Get
            Return c_IsNew
        End Get
    End Property

    Public ReadOnly Property Changed() As Boolean
        Get
            Return c_Changed
        End Get
    End Property

    '################################################ PROPERTIES


    Public Property ID() As Integer
        Get
            Return c_drrID
        End Get
        Set(value As Integer)
            ' Assigning the current value leaves Changed untouched, so setting ID to 5 when it is
            ' already 5 does not mark the record as edited; every setter below follows the same
            ' rule.
            If c_drrID = value Then Exit Property
            c_drrID = value
            c_Changed = True
        End Set
    End Property



    Public Property GUID() As Guid
        Get
            Return c_drrGUID
        End Get
        Set(value As Guid)
            If c_drrGUID = value Then Exit Property
            c_drrGUID = value
            c_Changed = True
        End Set
    End Property



    Public Property Link() As Guid
        Get
            Return c_drrLink
        End Get
        Set(value As Guid)
            If c_drrLink = value Then Exit Property
            c_drrLink = value
            c_Changed = True
        End Set
    End Property



    Public Property Report() As Integer
        Get
            Return c_drrReport
        End Get
        Set(value As Integer)
            If c_drrReport = value Then Exit Property
            c_drrReport = value
            c_Changed = True
        End Set
    End Property



    Public Property Type() As Integer
        Get
            Return c_drrType
        End Get
        Set(value As Integer)
            If c_drrType = value Then Exit Property
            c_drrType = value
            c_Changed = True
        End Set
    End Property



    Public Property [Object]() As Integer
        Get
            Return c_drrObject
        End Get
        Set(value As Integer)
            If c_drrObject = value Then Exit Property
            c_drrObject = value
            c_Changed = True
        End Set
    End Property


    '################################################ INITIALIZATION
    Private Sub LoadInfo(ByVal reader As soldaro.services.SessionReader)
        ' Columns are read by name from the reader's current row. Only drrLink is checked for
        ' NULL, so the other columns must hold values.
        c_drrID = CInt(reader("drrID"))
        c_drrGUID = CType(reader("drrGUID"), Guid)
        If Not IsDBNull(reader("drrLink")) Then
            c_drrLink = CType(reader("drrLink"), Guid)
        Else
            ' Nothing assigned to a Guid gives Guid.Empty, so a NULL link reads back as an
            ' all-zero Guid.
            c_drrLink = Nothing
        End If
        c_drrReport = CInt(reader("drrReport"))
        c_drrType = CInt(reader("drrType"))
        c_drrObject = CInt(reader("drrObject"))

        c_Loading = False
    End Sub

    Public Sub New(ByVal reader As soldaro.services.SessionReader)
        c_Loading = True
        c_Changed = False
        c_IsNew = False

        ' This generated GUID survives only for new records, because LoadInfo overwrites it with
        ' the stored value.
        c_drrGUID = Guid.NewGuid()
        c_drrLink = Nothing
        c_drrReport = 0
        c_drrType = 0
        c_drrObject = 0

        LoadInfo(reader)
    End Sub

    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlConnection = Nothing)

        c_Loading = True
        c_Changed = False
        c_IsNew = False

        c_drrGUID = Guid.NewGuid()
        c_drrLink = Nothing
        c_drrReport = 0
        c_drrType = 0
        c_drrObject = 0

        ' An id of 0 marks a new record, so no query runs and the defaults above stay in place.
        If id = 0 Then
            c_IsNew = True
            Exit Sub
        End If

        Dim reader As SessionReader
        reader = Session.ExecuteReader("SELECT * FROM [DataReportsRights] WHERE drrID = " & id, False, connection)
        ' If no row matches, the fields keep the defaults while IsNew stays False, so a later Save
        ' issues an UPDATE for that id instead of an INSERT.
        If reader.Read Then LoadInfo(reader)
        reader.Close()
    End Sub

    Public Sub Reload()
        If IsNew Then Exit Sub

        Dim reader As SessionReader
        reader = Session.ExecuteReader("SELECT * FROM [DataReportsRights] WHERE drrID = " & c_drrID, False, Nothing)
        If reader.Read Then LoadInfo(reader)
        reader.Close()
    End Sub

    Public Function Save(Optional ByVal connection As SqlConnection = Nothing) As Boolean

        Dim strSQL As String

        strSQL = SaveSQL()

        If c_IsNew Then
            ' The INSERT built by SaveSQL ends with SELECT @@IDENTITY, so the scalar result is the
            ' drrID the database assigned to the new row.
            c_drrID = CInt(Session.ExecuteScalar(strSQL, False, connection))
            ' Success is read from Session.LastException rather than a return value. On failure,
            ' IsNew and Changed keep their current values, so the record can be saved again.
            If Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                Return True
            Else
                Return False
            End If
        Else
            Session.Execute(strSQL, False, connection)
            If Session.LastException Is Nothing Then
                c_Changed = False
                Return True
            Else
                Return False
            End If
        End If
    End Function

    Public Function SaveSQL() As String

        Dim strSQL As String
        Dim store As New soldaro.services.SQL.classSQLCollection

        With store
            ' drrID is not in the column list because the database assigns it on insert and it is
            ' the key in the WHERE clause on update.
            .Add("drrGUID", c_drrGUID, False)
            .Add("drrLink", c_drrLink, False)
            .Add("drrReport", c_drrReport, False)
            .Add("drrType", c_drrType, False)
            .Add("drrObject", c_drrObject, False)
        End With

        strSQL = ""
        If c_IsNew Then
            strSQL = "INSERT INTO [DataReportsRights]" & store.InsertData() & " SELECT @@IDENTITY"
        Else
            ' The UPDATE rewrites all five columns whether or not each one changed, matching the
            ' row by the integer drrID.
            strSQL = "UPDATE [DataReportsRights]" & store.UpdateData() & " WHERE drrID = " & c_drrID
        End If
        Return strSQL
    End Function


End Class
