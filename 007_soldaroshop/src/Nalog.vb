''' <summary>
''' Represents one row of the [Nalog] table and tracks whether it still needs saving. An instance is
''' filled from an already open SessionReader, which is how the shared Nalogs list builds its items,
''' or by querying one row by integer ID or by GUID. An ID of 0 or an empty Guid gives a new,
''' unsaved record instead. Property setters mark the object Changed only when the value really
''' differs. Save gets its statement from SaveSQL, which picks INSERT or UPDATE from IsNew, and
''' judges success by Program.Session.LastException after the call.
''' </summary>
Public Class Nalog

    ''' <summary>
    ''' c_IsNew chooses between INSERT and UPDATE in SaveSQL and is cleared after a successful
    ''' insert; c_Changed is cleared after any successful save.
    ''' </summary>
    Private c_Loading, c_Changed, c_IsNew As Boolean

#Region "Public members"

    Private c_nlgID As Integer
    Private c_nlgGUID As Guid
    Private c_nlgTitle As String
    Private c_nlgValue As Double
    Private c_nlgCalc As Boolean
    Private c_nlgKKM As Integer
    Private c_nlgActive As Int32

#End Region

#Region "Properties"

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
            Return c_nlgID
        End Get
    End Property

    Public Property GUID As Guid
        Get
            Return c_nlgGUID
        End Get
        Set(value As Guid)
            If c_nlgGUID <> value Then
                c_nlgGUID = value
                c_Changed = True
            End If
        End Set
    End Property

    Public Property Title As String
        Get
            Return c_nlgTitle
        End Get
        Set(value As String)
            ' Only a real difference sets c_Changed, so assigning the current value leaves a
            ' loaded record unchanged.
            If (c_nlgTitle <> value) Then c_nlgTitle = value : c_Changed = True
        End Set
    End Property

    Public Property Value As Double
        Get
            Return c_nlgValue
        End Get
        Set(value As Double)
            If (c_nlgValue <> value) Then c_nlgValue = value : c_Changed = True
        End Set
    End Property

    Public Property Calc As Boolean
        Get
            Return c_nlgCalc
        End Get
        Set(value As Boolean)
            If (c_nlgCalc <> value) Then c_nlgCalc = value : c_Changed = True
        End Set
    End Property

    Public Property KKM As Integer
        Get
            Return c_nlgKKM
        End Get
        Set(value As Integer)
            If (c_nlgKKM <> value) Then c_nlgKKM = value : c_Changed = True
        End Set
    End Property

    Public Property Active As Integer
        Get
            Return c_nlgActive
        End Get
        Set(value As Integer)
            If (c_nlgActive <> value) Then c_nlgActive = value : c_Changed = True
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Overwrites every field from the current reader row, including the GUID the constructor
    ''' generated, and ends the loading phase.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As services.SessionReader)

        c_nlgID = reader("nlgID")
        c_nlgGUID = reader("nlgGUID")
        c_nlgTitle = reader("nlgTitle")
        c_nlgValue = reader("nlgValue")
        c_nlgCalc = reader("nlgCalc")
        c_nlgKKM = reader("nlgKKM")
        c_nlgActive = reader("nlgActive")

        c_Loading = False
    End Sub

    Public Sub New(ByVal reader As services.SessionReader)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        ' A fresh GUID is set first so a record that is never loaded still has one to insert;
        ' LoadInfo replaces it with the stored value.
        c_nlgGUID = Guid.NewGuid

        Me.LoadInfo(reader)

    End Sub

    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        c_nlgGUID = Guid.NewGuid

        ' An ID of 0 means a new record, so no query runs and Save will INSERT. If a nonzero ID
        ' matches no row, the fields keep their defaults, c_nlgID stays 0 and IsNew stays False,
        ' so a later Save issues an UPDATE with nlgID = 0.
        If id = 0 Then
            c_IsNew = True
        Else
            Dim reader As services.SessionReader = Program.Session.ExecuteReader("SELECT * FROM [Nalog] WHERE nlgID = " & id, False, connection)

            If reader.Read Then Me.LoadInfo(reader)

            reader.Close()
        End If

    End Sub

    Public Sub Reload()
        ' A new record has no row to re-read. Reload does not reset c_Changed, so the object can
        ' still report Changed after its fields are overwritten.
        If Me.IsNew Then Exit Sub

        Dim reader As services.SessionReader = Program.Session.ExecuteReader("SELECT * FROM [Nalog] WHERE nlgID = " & c_nlgID, False, Nothing)

        If reader.Read Then Me.LoadInfo(reader)

        reader.Close()
    End Sub

    Public Sub New(ByVal id As Guid, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        c_nlgGUID = Guid.NewGuid

        ' Comparing with Nothing tests for Guid.Empty, so an empty GUID creates a new record and
        ' any other value is looked up by nlgGUID.
        If id = Nothing Then
            c_IsNew = True
        Else
            Dim reader As services.SessionReader = Program.Session.ExecuteReader("SELECT * FROM [Nalog] WHERE nlgGUID = '" & id.ToString & "'", False, connection)

            If reader.Read Then Me.LoadInfo(reader)

            reader.Close()
        End If

    End Sub

    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean

        Dim sql As String = Me.SaveSQL

        If c_IsNew Then
            ' The INSERT and SELECT @@IDENTITY run as one batch, so the scalar result becomes the
            ' new nlgID.
            c_nlgID = Program.Session.ExecuteScalar(sql & " SELECT @@IDENTITY", False, connection)
            ' Success is read from the session's last exception. On failure IsNew and Changed keep
            ' their values, so a retry builds the same INSERT.
            If Program.Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                Return True
            Else
                Return False
            End If
        Else
            Program.Session.Execute(sql, False, connection)
            If Program.Session.LastException Is Nothing Then
                c_Changed = False
                Return True
            Else
                Return False
            End If
        End If

    End Function

    Public Function SaveSQL() As String
        Dim s As New services.SQL.classSQLCollection

        With s
            .Add("nlgGUID", c_nlgGUID, False)
            .Add("nlgTitle", c_nlgTitle, False)
            .Add("nlgValue", c_nlgValue, False)
            .Add("nlgCalc", c_nlgCalc, False)
            .Add("nlgKKM", c_nlgKKM, False)
            .Add("nlgActive", c_nlgActive, False)
        End With

        Dim sql As String = ""
        If c_IsNew Then
            sql = "INSERT INTO [Nalog]" & s.InsertData
        Else
            sql = "UPDATE [Nalog]" & s.UpdateData & " WHERE nlgID = " & c_nlgID
        End If

        Return sql
    End Function

    Public Overrides Function ToString() As String
        Return Me.Title
    End Function


    ''' <summary>
    ''' Cached list of all rows ordered by title, filled on first access and never reset here, so
    ''' later database changes do not appear in it.
    ''' </summary>
    Private Shared _nalogs As Collection

    Public Shared ReadOnly Property Nalogs As Collection
        Get
            If _nalogs Is Nothing Then
                Dim reader As services.SessionReader = Program.Session.ExecuteReader("select * from [dbo].[Nalog] order by [nlgTitle]", False, Nothing)

                _nalogs = New Collection

                Dim n As Nalog
                Do While reader.Read
                    n = New Nalog(reader)
                    ' Items are keyed by ID. Collection keys are strings, so the integer is
                    ' converted, and a duplicate ID would make Add throw.
                    _nalogs.Add(Item:=n, Key:=n.ID)
                Loop

                reader.Close()
            End If

            Return _nalogs
        End Get
    End Property
End Class
