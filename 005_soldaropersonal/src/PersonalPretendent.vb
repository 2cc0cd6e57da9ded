' Holds one row of the PersonalPretendent table in private fields. It loads the row through
' LoadInfo, either from a reader the caller supplies or from a query by key, and writes it back
' with Save. Each property setter marks the object changed and raises IsChanged only when the
' value differs and no load is in progress, which c_Loading controls. SaveSQL turns the current
' field values into an INSERT when the object is new, or an UPDATE keyed by preID otherwise. Save
' runs that text through the shared Session, takes the new key from an INSERT and raises
' ObjectCreated or ObjectSaved on success.
Imports soldaro.services
Imports soldaro.services.SQL
Imports System.Data.SqlClient

Public Class PersonalPretendent
#Region "Declare"

    ''' <summary>
    ''' True while fields are being filled from the database, so a load does not count as an edit;
    ''' LoadInfo and the key constructor set it back to False.
    ''' </summary>
    Private c_Loading As Boolean
    ''' <summary>
    ''' Set by any setter that changes a value outside a load; only a successful Save clears it.
    ''' </summary>
    Private c_Changed As Boolean
    ''' <summary>
    ''' True only for an object built with key 0. SaveSQL uses it to choose INSERT over UPDATE, and
    ''' a successful insert clears it.
    ''' </summary>
    Private c_IsNew As Boolean
    ''' <summary>
    ''' Setters raise this with the column name as prop before the field takes the new value, so a
    ''' handler that reads the property still sees the old value.
    ''' </summary>
    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event ObjectCreated(ByVal sender As Object)
    Public Event ObjectSaved(ByVal sender As Object)

    Private c_preID As Integer
    Private c_preVacancy As Integer
    Private c_preAuthor As String
    Private c_preCreated As Date
    Private c_preName As String
    Private c_prePhone As String
    Private c_preBirth As Date
    Private c_preRateProf As Integer
    Private c_preRateComm As Integer
    Private c_preRateTotal As Integer
    Private c_preComment As String



#End Region
#Region "Properties"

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
    Public ReadOnly Property ID() As Integer
        Get
            Return c_preID
        End Get
    End Property
    Public Property Vacancy() As Integer
        Get
            Return c_preVacancy
        End Get
        Set(ByVal value As Integer)
            ' The comparison keeps a repeated assignment of the same value from flagging a change;
            ' every setter below follows this pattern with its own column name.
            If c_preVacancy <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "preVacancy")
                End If
                c_preVacancy = value
            End If
        End Set
    End Property
    Public Property Author() As String
        Get
            Return c_preAuthor
        End Get
        Set(ByVal value As String)
            ' In Visual Basic string comparison a Nothing string equals an empty one, so switching
            ' between the two is not treated as a change.
            If c_preAuthor <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "preAuthor")
                End If
                c_preAuthor = value
            End If
        End Set
    End Property
    Public Property Created() As Date
        Get
            Return c_preCreated
        End Get
        Set(ByVal value As Date)
            If c_preCreated <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "preCreated")
                End If
                c_preCreated = value
            End If
        End Set
    End Property
    Public Property Name() As String
        Get
            Return c_preName
        End Get
        Set(ByVal value As String)
            If c_preName <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "preName")
                End If
                c_preName = value
            End If
        End Set
    End Property
    Public Property Phone() As String
        Get
            Return c_prePhone
        End Get
        Set(ByVal value As String)
            If c_prePhone <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "prePhone")
                End If
                c_prePhone = value
            End If
        End Set
    End Property
    Public Property Birth() As Date
        Get
            Return c_preBirth
        End Get
        Set(ByVal value As Date)
            If c_preBirth <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "preBirth")
                End If
                c_preBirth = value
            End If
        End Set
    End Property
    Public Property RateProf() As Integer
        Get
            Return c_preRateProf
        End Get
        Set(ByVal value As Integer)
            If c_preRateProf <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "preRateProf")
                End If
                c_preRateProf = value
            End If
        End Set
    End Property
    Public Property RateComm() As Integer
        Get
            Return c_preRateComm
        End Get
        Set(ByVal value As Integer)
            If c_preRateComm <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "preRateComm")
                End If
                c_preRateComm = value
            End If
        End Set
    End Property
    Public Property RateTotal() As Integer
        Get
            Return c_preRateTotal
        End Get
        Set(ByVal value As Integer)
            If c_preRateTotal <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "preRateTotal")
                End If
                c_preRateTotal = value
            End If
        End Set
    End Property
    Public Property Comment() As String
        Get
            Return c_preComment
        End Get
        Set(ByVal value As String)
            If c_preComment <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "preComment")
                End If
                c_preComment = value
            End If
        End Set
    End Property

#End Region
#Region "Public Methods"

#Region "New"
    ''' <summary>
    ''' Copies each column of the reader's current row into the fields without going through the
    ''' setters, converting each value implicitly to the field's type, then ends the loading state.
    ''' The caller must have positioned the reader on a row.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As SessionReader)
        c_preID = reader("preID")
        c_preVacancy = reader("preVacancy")
        c_preAuthor = reader("preAuthor")
        c_preCreated = reader("preCreated")
        c_preName = reader("preName")
        c_prePhone = reader("prePhone")
        c_preBirth = reader("preBirth")
        c_preRateProf = reader("preRateProf")
        c_preRateComm = reader("preRateComm")
        c_preRateTotal = reader("preRateTotal")
        c_preComment = reader("preComment")
        c_Loading = False
    End Sub
    ''' <summary>
    ''' Builds the object from a row the caller has already read. Defaults are set first and then
    ''' overwritten by LoadInfo, which also clears c_Loading.
    ''' </summary>
    Public Sub New(ByVal reader As SessionReader)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        c_preVacancy = 0
        ' The current login and the present moment act as defaults only for a record not read from
        ' the database; SaveSQL writes neither column.
        c_preAuthor = Session.CurrentLogin.Login
        c_preCreated = Now
        c_preName = ""
        c_prePhone = ""
        c_preBirth = "01.01.1900"
        c_preRateProf = 0
        c_preRateComm = 0
        c_preRateTotal = 0
        c_preComment = ""
        LoadInfo(reader)
    End Sub
    ''' <summary>
    ''' Key 0 creates an unsaved record with the defaults. Any other key is looked up, on the given
    ''' connection when one is passed.
    ''' </summary>
    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        c_preVacancy = 0
        c_preAuthor = Session.CurrentLogin.Login
        c_preCreated = Now
        c_preName = ""
        c_prePhone = ""
        c_preBirth = "01.01.1900"
        c_preRateProf = 0
        c_preRateComm = 0
        c_preRateTotal = 0
        c_preComment = ""
        If id = 0 Then
            c_IsNew = True
        Else
            Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [PersonalPretendent] WHERE preID = " & id, False, connection)
            ' If no row has this key, the defaults stay, ID stays 0 and IsNew stays False, so a
            ' later Save would build an UPDATE with preID = 0.
            If reader.Read Then
                LoadInfo(reader)
            End If
            reader.Close()
        End If
        ' Needed on the key-0 and no-row paths, where LoadInfo never ran to clear the flag.
        c_Loading = False
    End Sub
#End Region
    ''' <summary>
    ''' Rereads the row by the current ID on the session's default connection and overwrites every
    ''' field, leaving the Changed flag as it was. A new object has no row and is skipped.
    ''' </summary>
    Public Sub Reload()
        If IsNew Then Return
        Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [PersonalPretendent] WHERE preID = " & c_preID, False, Nothing)
        If reader.Read Then
            LoadInfo(reader)
        End If
        reader.Close()
    End Sub
    ''' <summary>
    ''' The statement is built before it runs because SaveSQL reads c_IsNew to choose INSERT or
    ''' UPDATE. Success is judged only by Session.LastException being Nothing after the call; on
    ''' failure the flags stay as they were and False is returned.
    ''' </summary>
    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim sql As String = SaveSQL()

        If c_IsNew Then
            ' The INSERT ends with SELECT @@IDENTITY, so the scalar result is the key the database
            ' just assigned; a result of 42 becomes ID 42.
            c_preID = Session.ExecuteScalar(sql, False, connection)
            If Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            Else
                Return False
            End If
        Else
            Session.Execute(sql, False, connection)
            If Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent ObjectSaved(Me)
                Return True
            Else
                Return False
            End If
        End If
    End Function
    ''' <summary>
    ''' Returns the statement text without running it. Author, Created and preID are not in the
    ''' column list, so they are never written; the database supplies preID on insert.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim sc As New classSQLCollection
        With sc
            .Add("preVacancy", c_preVacancy, False)
            .Add("preName", c_preName, False)
            .Add("prePhone", c_prePhone, False)
            .Add("preBirth", c_preBirth, False)
            .Add("preRateProf", c_preRateProf, False)
            .Add("preRateComm", c_preRateComm, False)
            .Add("preRateTotal", c_preRateTotal, False)
            .Add("preComment", c_preComment, False)
        End With

        Dim sql As String = ""
        If c_IsNew Then
            sql = "INSERT INTO [PersonalPretendent]" & sc.InsertData & " SELECT @@IDENTITY"
        Else
            ' The key is joined into the text as a number, so the UPDATE targets the row whose
            ' preID equals the current ID.
            sql = "UPDATE [PersonalPretendent]" & sc.UpdateData & " WHERE preID = " & c_preID
        End If
        Return sql
    End Function
#End Region

End Class
