' Wraps one row of the FinanceZPCorrectType table, loading its fields from a SessionReader that is
' either passed in or fetched by id, and writing them back with a generated INSERT or UPDATE. An
' id of 0 marks a new, unsaved record. Save runs the insert, takes the identity value returned in
' the same batch as the id and clears the new flag, so later saves issue updates. SaveSQL picks
' the statement from that flag, so the flag must only change through Save.
Imports soldaro
Imports soldaro.core
Imports soldaro.pos
Imports soldaro.services

Public Class FinanceZPCorrectType

    Private c_IsNew As Boolean = False
    Private c_zpctID As Integer
    ''' <summary>
    ''' A fresh GUID is made for every instance, which gives new records one; LoadInfo overwrites it
    ''' for rows read from the table.
    ''' </summary>
    Private c_zpctGUID As Guid = Guid.NewGuid
    Private c_zpctTitle As String = ""
    Private c_zpctActive As Boolean = True
    Private c_zpctLevel As Integer = 0

#Region " Operations "

    ''' <summary>
    ''' Lets the object display as its title wherever it is converted to text.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return c_zpctTitle
    End Function

#End Region

#Region " Properties "

    Public ReadOnly Property IsNew() As Boolean
        Get
            Return c_IsNew
        End Get
    End Property

    Public ReadOnly Property ID() As Integer
        Get
            Return c_zpctID
        End Get
    End Property

    Public Property GUID() As Guid
        Get
            Return c_zpctGUID
        End Get
        Set(ByVal Value As Guid)
            c_zpctGUID = Value
        End Set
    End Property

    Public Property Title() As String
        Get
            Return c_zpctTitle
        End Get
        Set(ByVal Value As String)
            c_zpctTitle = Value
        End Set
    End Property

    Public Property Active() As Boolean
        Get
            Return c_zpctActive
        End Get
        Set(ByVal Value As Boolean)
            c_zpctActive = Value
        End Set
    End Property

    Public Property Level() As Integer
        Get
            Return c_zpctLevel
        End Get
        Set(ByVal Value As Integer)
            c_zpctLevel = Value
        End Set
    End Property

#End Region

#Region " Constructor "

    ''' <summary>
    ''' Column names must match the table; the CInt, CStr and CBool conversions throw if a column
    ''' holds DBNull.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As SessionReader)
        c_zpctID = CInt(reader("zpctID"))
        c_zpctGUID = CType(reader("zpctGUID"), System.Guid)
        c_zpctTitle = CStr(reader("zpctTitle"))
        c_zpctActive = CBool(reader("zpctActive"))
        c_zpctLevel = CInt(reader("zpctLevel"))
    End Sub

    Public Sub New(ByVal reader As SessionReader)
        MyBase.New()

        LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' An id of 0 only sets the new flag and queries nothing. If another id matches no row, the
    ''' fields keep their defaults while IsNew stays False, so a later Save would issue an UPDATE
    ''' for that id.
    ''' </summary>
    Public Sub New(ByVal id As Integer)
        MyBase.New()

        If id = 0 Then
            c_IsNew = True
        Else
            PublicData.Session.ExecuteReader( _
                "SELECT * FROM [FinanceZPCorrectType] WHERE zpctID = " & id, _
                New soldaro.services.Session.ReaderCallback(Sub(e As soldaro.services.Session.ReaderArgs)
                                                            ' Fields load only when the query succeeded and
                                                            ' returned a row; otherwise the defaults remain.
                                                            If e.IsOk Then
                                                                If e.Reader.Read Then
                                                                    LoadInfo(e.Reader)
                                                                End If
                                                            End If
                                                        End Sub), 60)
        End If
    End Sub

    ''' <summary>
    ''' A new record has no stored row, so nothing is read. Otherwise the row is re-read by the
    ''' current id, discarding any unsaved property changes.
    ''' </summary>
    Public Sub Reload()
        If Not IsNew Then
            PublicData.Session.ExecuteReader( _
                "SELECT * FROM [FinanceZPCorrectType] WHERE zpctID = " & c_zpctID, _
                New soldaro.services.Session.ReaderCallback(Sub(e As soldaro.services.Session.ReaderArgs)
                                                            If e.IsOk Then
                                                                If e.Reader.Read Then
                                                                    LoadInfo(e.Reader)
                                                                End If
                                                            End If
                                                        End Sub), 60)
        End If
    End Sub

#End Region

#Region " Save "

    Public Function Save() As Boolean
        Dim sql As String = SaveSQL()

        If c_IsNew Then
            ' Appending SELECT @@IDENTITY makes the insert batch return the generated key, which
            ' becomes the id.
            c_zpctID = CInt(PublicData.Session.ExecuteScalar(sql & " SELECT @@IDENTITY", False, Nothing))

            ' Success is judged by the session's LastException after the call. On failure IsNew
            ' stays True, so the next Save attempts the insert again.
            If PublicData.Session.LastException Is Nothing Then
                c_IsNew = False
                Return True
            End If
        Else
            PublicData.Session.Execute(sql, False, Nothing)

            If PublicData.Session.LastException Is Nothing Then
                Return True
            End If
        End If

        Return False
    End Function

    ''' <summary>
    ''' Builds the statement without running it. The same column set feeds both INSERT and UPDATE;
    ''' zpctID is not in it, so the key comes from the database on insert and appears only in the
    ''' WHERE clause on update.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim coll As New SQL.classSQLCollection   ' объявляем экземпляр коллекции
        Dim sql As String

        ' сохраняем общие настройки
        With coll
            .Add("zpctGUID", c_zpctGUID, False)
            .Add("zpctTitle", c_zpctTitle, False)
            .Add("zpctActive", c_zpctActive, False)
            .Add("zpctLevel", c_zpctLevel, False)
        End With

        sql = ""

        If c_IsNew Then
            sql = "INSERT INTO [FinanceZPCorrectType]" & coll.InsertData
        Else
            sql = "UPDATE [FinanceZPCorrectType]" & coll.UpdateData & _
                " WHERE zpctID = " & c_zpctID
        End If

        Return sql
    End Function

    ''' <summary>
    ''' Hands this object to the edit form and returns that form's result.
    ''' </summary>
    Public Function Edit() As Boolean
        Return New frmCorrectType().Edit(Me)
    End Function

#End Region

End Class
