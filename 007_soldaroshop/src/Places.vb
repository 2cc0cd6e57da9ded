''' <summary>
''' Maps one row of the Places table to an object that tracks its own edits and writes itself back.
''' An instance is filled either from an already open SessionReader or by looking up an id, where 0
''' means a new row that has not been saved yet. LoadInfo copies the columns straight into the
''' backing fields, and c_Loading stops the property setters from counting those copies as edits.
''' Once loading is over, a setter that gets a different value sets Changed and raises IsChanged
''' with the column name. Save takes its statement from SaveSQL, runs it through Session and judges
''' success by Session.LastException, then raises ObjectCreated or ObjectSaved.
''' </summary>
Public Class Places
    ''' <summary>
    ''' While this is True, the setters store values without setting Changed or raising IsChanged.
    ''' </summary>
    Private c_Loading As Boolean
    Private c_Changed As Boolean
    Private c_IsNew As Boolean

    Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Event ObjectCreated(ByVal sender As Object)
    Event ObjectSaved(ByVal sender As Object)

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

    Private c_plcID As Integer
    Public ReadOnly Property ID As Integer
        Get
            Return c_plcID
        End Get
    End Property

    Private c_plcGUID As Guid
    Public Property GUID As Guid
        Get
            Return c_plcGUID
        End Get
        Set(value As Guid)
            ' Assigning the current value does nothing. IsChanged is raised before the field is
            ' written, so a handler that reads GUID still sees the old value.
            If c_plcGUID <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "plcGUID")
                End If
                c_plcGUID = value
            End If
        End Set
    End Property

    Private c_plcDevision As Integer
    Public Property Devision As Integer
        Get
            Return c_plcDevision
        End Get
        Set(value As Integer)
            If c_plcDevision <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "plcDevision")
                End If
                c_plcDevision = value
            End If
        End Set
    End Property

    Private c_plcTitle As Integer
    Public Property Title As Integer
        Get
            Return c_plcTitle
        End Get
        Set(value As Integer)
            If c_plcTitle <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "plcTitle")
                End If
                c_plcTitle = value
            End If
        End Set
    End Property

    Private c_plcParent As Integer
    Public Property Parent As Integer
        Get
            Return c_plcParent
        End Get
        Set(value As Integer)
            If c_plcParent <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "plcParent")
                End If
                c_plcParent = value
            End If
        End Set
    End Property

    Private c_plcAuthor As String
    Public Property Author As String
        Get
            Return c_plcAuthor
        End Get
        Set(value As String)
            ' VB string comparison treats Nothing and "" as equal, so changing Author between the
            ' two is not flagged as an edit.
            If c_plcAuthor <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "plcAuthor")
                End If
                c_plcAuthor = value
            End If
        End Set
    End Property

    Private c_plcCreatedDate As Date
    Public Property CreatedDate As Date
        Get
            Return c_plcCreatedDate
        End Get
        Set(value As Date)
            If c_plcCreatedDate <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "plcCreatedDate")
                End If
                c_plcCreatedDate = value
            End If
        End Set
    End Property

    Private c_plcMode As Integer
    Public Property Mode As Integer
        Get
            Return c_plcMode
        End Get
        Set(value As Integer)
            If c_plcMode <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "plcMode")
                End If
                c_plcMode = value
            End If
        End Set
    End Property

    Private Sub LoadInfo(ByVal reader As soldaro.services.SessionReader)
        ' Fields are written directly rather than through the setters, so no IsChanged events fire
        ' during a load or a Reload.
        c_plcID = reader("plcID")
        c_plcGUID = reader("plcGUID")
        c_plcDevision = reader("plcDevision")
        c_plcTitle = reader("plcTitle")
        ' A NULL parent is stored as 0. Only this column is checked for DBNull.
        If Not IsDBNull(reader("plcParent")) Then c_plcParent = reader("plcParent") Else c_plcParent = 0
        c_plcAuthor = reader("plcAuthor")
        c_plcCreatedDate = reader("plcCreatedDate")
        c_plcMode = reader("plcMode")
        ' Ends the loading state, so setter calls made after this point are tracked.
        c_Loading = False
    End Sub

    Public Sub New(ByVal reader As soldaro.services.SessionReader)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        Call LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' With id 0 the object starts with default field values and IsNew set to True. With any other
    ''' id, if no row matches, the fields keep their defaults but IsNew stays False.
    ''' </summary>
    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        If id = 0 Then
            c_IsNew = True
        Else
            ' The optional connection is passed to Session unchanged, so a caller can make the
            ' read part of its own connection.
            Dim reader As soldaro.services.SessionReader = Session.ExecuteReader("SELECT * FROM [Places] WHERE plcID = " & id, False, connection)
            If reader.Read() Then
                LoadInfo(reader)
            End If
            reader.Close()
        End If
        c_Loading = False
    End Sub

    Public Sub Reload()
        ' A new object has no stored row to read back.
        If IsNew Then Exit Sub

        ' Reload always passes Nothing as the connection, unlike the constructor and Save.
        Dim reader As soldaro.services.SessionReader = Session.ExecuteReader("SELECT * FROM [Places] WHERE plcID = " & c_plcID, False, Nothing)
        If reader.Read() Then
            LoadInfo(reader)
        End If
        reader.Close()
    End Sub

    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim sql As String = SaveSQL()

        If c_IsNew Then
            ' For an INSERT, SaveSQL appends SELECT @@IDENTITY, so the scalar that comes back
            ' becomes the new ID.
            c_plcID = Session.ExecuteScalar(sql, False, connection)
            ' Failure is detected through Session.LastException rather than a thrown exception. On
            ' failure Save returns False, and IsNew, Changed and ID keep their old values.
            If Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
            Else
                Return False
            End If
        Else
            Session.Execute(sql, False, connection)
            If Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent ObjectSaved(Me)
            Else
                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' plcID is never one of the written columns: it is either assigned by the database or used
    ''' only in the WHERE clause. The result depends on IsNew, so calling this before and after a
    ''' successful Save gives an INSERT and then an UPDATE.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim sqlCol As New soldaro.services.SQL.classSQLCollection
        With sqlCol
            .Add("plcGUID", c_plcGUID, False)
            .Add("plcDevision", c_plcDevision, False)
            .Add("plcTitle", c_plcTitle, False)
            .Add("plcParent", c_plcParent, False)
            .Add("plcAuthor", c_plcAuthor, False)
            .Add("plcCreatedDate", c_plcCreatedDate, False)
            .Add("plcMode", c_plcMode, False)
        End With

        Dim sql As String = ""
        If c_IsNew Then
            ' For a new object this yields "INSERT INTO [Places]" followed by InsertData's text
            ' and " SELECT @@IDENTITY".
            sql = "INSERT INTO [Places]" & sqlCol.InsertData() & " SELECT @@IDENTITY"
        Else
            ' For example, with c_plcID = 42 the statement ends in " WHERE plcID = 42", after the
            ' SET text from UpdateData.
            sql = "UPDATE [Places]" & sqlCol.UpdateData() & " WHERE plcID = " & c_plcID
        End If
        Return sql
    End Function

End Class
