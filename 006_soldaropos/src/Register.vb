' Holds one row of the [Register] table, with its Schet, Sub and Sub1 values, Debt and Credit
' amounts and optional links, and moves it between the object and the database. An existing row is
' loaded either from a SessionReader already on a row or by id through Session.ExecuteReader, and
' both paths end in LoadInfo. New rows come from constructors that take the values and a signed
' sum. Save asks SaveSQL for a statement and runs it through Session. The shared c_IsNew flag
' picks INSERT or UPDATE, decides whether the new identity is read back, and makes Reload do
' nothing for unsaved rows.
Imports System.Data.SqlClient
Imports soldaro.services

Public Class Register

    Event IsChanged(ByVal sender As Object, ByVal prop As String)
    ''' <summary>
    ''' ObjectCreated is raised only after a successful insert and ObjectSaved only after a
    ''' successful update, so listeners can tell a first save from later ones.
    ''' </summary>
    Event ObjectCreated(ByVal sender As Object)
    Event ObjectSaved(ByVal sender As Object)

    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    ''' <summary>
    ''' Set by the value constructors and by New(0), and cleared by Save after a successful insert.
    ''' While it is True, SaveSQL builds an INSERT and Reload returns at once.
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

    ''' <summary>
    ''' Assigned only by LoadInfo and by Save from the identity returned after an insert, so it
    ''' stays 0 for a row that has not been saved.
    ''' </summary>
    Private c_regID As Integer

    Public ReadOnly Property ID As Integer
        Get
            Return c_regID
        End Get
    End Property

    ''' <summary>
    ''' Every instance starts with a fresh Guid, and LoadInfo replaces it with the stored one when a
    ''' row is read.
    ''' </summary>
    Private c_regGUID As Guid = Guid.NewGuid()

    Public Property GUID As Guid
        Get
            Return c_regGUID
        End Get
        Set(ByVal value As Guid)
            c_regGUID = value
        End Set
    End Property
    Private c_regRegister As Integer = 0

    Public Property lr As Integer
        Get
            Return c_regRegister
        End Get
        Set(ByVal value As Integer)
            c_regRegister = value
        End Set
    End Property
    Private c_regFirm As Integer = 0

    Public Property Firm As Integer
        Get
            Return c_regFirm
        End Get
        Set(ByVal value As Integer)
            c_regFirm = value
        End Set
    End Property
    ''' <summary>
    ''' Nothing gives the Guid its default value, and SaveSQL compares against that same default to
    ''' decide whether to write this column as Nothing.
    ''' </summary>
    Private c_regLink As Guid = Nothing

    Public Property Link As Guid
        Get
            Return c_regLink
        End Get
        Set(ByVal value As Guid)
            c_regLink = value
        End Set
    End Property
    Private c_regDirectLink As Guid = Nothing

    Public Property DirectLink As Guid
        Get
            Return c_regDirectLink
        End Get
        Set(ByVal value As Guid)
            c_regDirectLink = value
        End Set
    End Property
    ''' <summary>
    ''' Today carries no time of day, so a new entry is dated at the start of the current day, while
    ''' Created below keeps the full time.
    ''' </summary>
    Private c_regDate As DateTime = Today

    Public Property [Date] As DateTime
        Get
            Return c_regDate
        End Get
        Set(ByVal value As DateTime)
            c_regDate = value
        End Set
    End Property
    Private c_regSchet As Integer = 0

    Public Property Schet As Integer
        Get
            Return c_regSchet
        End Get
        Set(ByVal value As Integer)
            c_regSchet = value
        End Set
    End Property
    Private c_regSub As Integer = 0

    Public Property [Sub] As Integer
        Get
            Return c_regSub
        End Get
        Set(ByVal value As Integer)
            c_regSub = value
        End Set
    End Property
    Private c_regSub1 As Integer = 0

    Public Property Sub1 As Integer
        Get
            Return c_regSub1
        End Get
        Set(ByVal value As Integer)
            c_regSub1 = value
        End Set
    End Property
    Private c_regDebt As Double = 0

    Public Property Debt As Double
        Get
            Return c_regDebt
        End Get
        Set(ByVal value As Double)
            c_regDebt = value
        End Set
    End Property
    Private c_regCredit As Double = 0

    Public Property Credit As Double
        Get
            Return c_regCredit
        End Get
        Set(ByVal value As Double)
            c_regCredit = value
        End Set
    End Property
    Private c_regDescription As String = ""

    Public Property Description As String
        Get
            Return c_regDescription
        End Get
        Set(ByVal value As String)
            c_regDescription = value
        End Set
    End Property
    Private c_regContract As Integer = 0

    Public Property Contract As Integer
        Get
            Return c_regContract
        End Get
        Set(ByVal value As Integer)
            c_regContract = value
        End Set
    End Property
    Private c_regClient As Integer = 0

    Public Property Client As Integer
        Get
            Return c_regClient
        End Get
        Set(ByVal value As Integer)
            If c_regClient <> value Then
                c_regClient = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' This is evaluated for every instance, including rows that LoadInfo then fills, where the
    ''' stored author replaces it.
    ''' </summary>
    Private c_regAuthor As String = Session.CurrentLogin.Login

    Public Property Author As String
        Get
            Return c_regAuthor
        End Get
        Set(ByVal value As String)
            c_regAuthor = value
        End Set
    End Property
    Private c_regCreated As DateTime = Now

    Public Property Created As DateTime
        Get
            Return c_regCreated
        End Get
        Set(ByVal value As DateTime)
            If c_regCreated <> value Then
                c_regCreated = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Copies each column into its field. The nullable columns map to the same empty values that
    ''' SaveSQL writes back as Nothing: links to the Guid default, description to Nothing, contract
    ''' and client to 0. Load and save therefore round-trip missing values unchanged.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As SessionReader)
        ' These columns are read without a DBNull check, so this code requires them to hold
        ' values.
        c_regID = CInt(reader("regID"))
        c_regGUID = reader("regGUID")
        c_regRegister = reader("regRegister")
        c_regFirm = reader("regFirm")

        If Not IsDBNull(reader("regLink")) Then
            c_regLink = reader("regLink")
        Else
            c_regLink = Nothing
        End If

        If Not IsDBNull(reader("regDirectLink")) Then
            c_regDirectLink = reader("regDirectLink")
        Else
            c_regDirectLink = Nothing
        End If


        c_regDate = reader("regDate")
        c_regSchet = reader("regSchet")
        c_regSub = reader("regSub")
        c_regSub1 = reader("regSub1")

        c_regDebt = CDbl(reader("regDebt"))
        c_regCredit = CDbl(reader("regCredit"))

        If Not IsDBNull(reader("regDescription")) Then
            c_regDescription = CStr(reader("regDescription"))
        Else
            c_regDescription = Nothing
        End If

        If Not IsDBNull(reader("regContract")) Then
            c_regContract = CInt(reader("regContract"))
        Else
            c_regContract = 0
        End If

        If Not IsDBNull(reader("regClient")) Then
            c_regClient = CInt(reader("regClient"))
        Else
            c_regClient = 0
        End If

        c_regAuthor = reader("regAuthor")
        c_regCreated = reader("regCreated")

        ' Marks the end of loading. It is set only on the load path, so it stays True for objects
        ' built from values.
        c_Loading = False
    End Sub

    ''' <summary>
    ''' The caller must already have called Read on the reader, because LoadInfo only reads columns
    ''' of the current row.
    ''' </summary>
    Public Sub New(ByVal reader As SessionReader)
        LoadInfo(reader)
    End Sub

    Public Sub New(ByVal cshet As String, ByVal csub As String, ByVal csub1 As String, ByVal sum As Double)
        ' Empty strings become 0 before conversion, and any other text must be a valid integer for
        ' CInt. For example, ("", "12", "3", 5) gives Schet 0, Sub 12, Sub1 3 and Debt 5.
        Me.New(CInt(If(cshet = "", 0, cshet)), CInt(If(csub = "", 0, csub)), CInt(If(csub1 = "", 0, csub1)), sum)
    End Sub
    Public Sub New(ByVal cshet As Integer, ByVal csub As Integer, ByVal csub1 As Integer, ByVal sum As Double)
        c_IsNew = True

        Schet = cshet
        [Sub] = csub
        Sub1 = csub1
        ' The sign of sum chooses the column: a positive sum goes to Debt, a negative one goes to
        ' Credit as its absolute value, and zero leaves both at 0. For example, -250 gives Credit
        ' 250 and Debt 0.
        If sum > 0 Then
            Debt = sum
        ElseIf sum < 0 Then
            Credit = -sum
        End If

    End Sub

    Public Sub New(ByVal cshet As String, ByVal csub As String, ByVal sum As Double)
        ' This is the three-value form of the constructor above, with Sub1 fixed at 0.
        Me.New(CInt(If(cshet = "", "0", cshet)), CInt(If(csub = "", "0", csub)), sum)
    End Sub
    Public Sub New(ByVal cshet As Integer, ByVal csub As Integer, ByVal sum As Double)
        c_IsNew = True

        Schet = cshet
        [Sub] = csub
        Sub1 = 0
        If sum > 0 Then
            Debt = sum
        ElseIf sum < 0 Then
            Credit = -sum
        End If

    End Sub

    Public Sub New(ByVal id As Integer)
        ' An id of 0 gives an empty new entry. Any other id runs a query, and if the query fails
        ' or finds no row, the fields keep their defaults and the object is not marked as new.
        If id = 0 Then
            c_IsNew = True
        Else

            ' грузим
            Session.ExecuteReader("SELECT * FROM [Register] WHERE regID = " & id, New Session.ReaderCallback(Sub(e)
                                                                                                                  If e.IsOk Then
                                                                                                                      If e.Reader.Read Then
                                                                                                                          LoadInfo(e.Reader)
                                                                                                                      End If
                                                                                                                  End If
                                                                                                              End Sub), 60)
        End If
    End Sub

    ''' <summary>
    ''' Rereads the stored row by c_regID and overwrites every field, including unsaved edits. New
    ''' entries have no row yet and are skipped.
    ''' </summary>
    Public Sub Reload()
        If IsNew Then
            Return
        End If

        ' грузим
        Session.ExecuteReader("SELECT * FROM [Register] WHERE regID = " & c_regID, New Session.ReaderCallback(Sub(e)
                                                                                                                  If e.IsOk Then
                                                                                                                      If e.Reader.Read Then
                                                                                                                          LoadInfo(e.Reader)
                                                                                                                      End If
                                                                                                                  End If
                                                                                                              End Sub), 60)
    End Sub

    Public Function Save() As Boolean
        ' The SQL is built before c_IsNew changes, so its INSERT or UPDATE form matches the branch
        ' taken below.
        Dim sql As String = SaveSQL()

        If c_IsNew Then
            ' новый
            c_regID = Session.ExecuteScalar(sql & " SELECT @@IDENTITY", False, Nothing)

            ' Success is judged by Session.LastException after the call. On failure the flags are
            ' left as they were, so calling Save again issues the same kind of statement.
            If Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            Else
                Return False
            End If
        Else
            ' An update keeps the existing ID and clears only the changed flag.
            Session.Execute(sql, False, Nothing)
            If Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent ObjectSaved(Me)
                Return True
            Else
                Return False
            End If
        End If
    End Function

    Public ReadOnly Property Year As Integer
        Get
            Return c_regDate.Year
        End Get
    End Property

    Public ReadOnly Property Month As Integer
        Get
            Return c_regDate.Month
        End Get
    End Property

    ''' <summary>
    ''' Maps a month to its quarter: month 1 gives Ceiling(0.33) = 1, month 5 gives Ceiling(1.67) =
    ''' 2, and month 12 gives 4.
    ''' </summary>
    Public ReadOnly Property Quater As Integer
        Get
            Return Math.Ceiling(c_regDate.Month / 3)
        End Get
    End Property

    ''' <summary>
    ''' Builds the statement without running it. Year, month and quarter are derived from Date here,
    ''' and empty text, zero ids and default Guids are passed as Nothing in place of their values.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim sql As New SQL.classSQLCollection
        With sql
            .Add("regGUID", c_regGUID)
            .Add("regRegister", c_regRegister)
            .Add("regFirm", c_regFirm)
            If c_regLink = Nothing Then
                .Add("regLink", Nothing)
            Else
                .Add("regLink", c_regLink)
            End If
            If c_regDirectLink = Nothing Then
                .Add("regDirectLink", Nothing)
            Else
                .Add("regDirectLink", c_regDirectLink)
            End If
            .Add("regDate", c_regDate)
            .Add("regYear", Year)
            .Add("regMonth", Month)
            .Add("regQuater", Quater)
            .Add("regSchet", c_regSchet)
            .Add("regSub", c_regSub)
            .Add("regSub1", c_regSub1)
            .Add("regDebt", c_regDebt)
            .Add("regCredit", c_regCredit)
            ' In Visual Basic, a Nothing string compares equal to "", so a description that
            ' LoadInfo read as Nothing is also written as Nothing.
            If c_regDescription = "" Then
                .Add("regDescription", Nothing)
            Else
                .Add("regDescription", c_regDescription)
            End If
            If c_regContract = 0 Then
                .Add("regContract", Nothing)
            Else
                .Add("regContract", c_regContract)
            End If
            If c_regClient = 0 Then
                .Add("regClient", Nothing)
            Else
                .Add("regClient", c_regClient)
            End If
        End With

        Dim sq As String = ""
        If c_IsNew Then
            sq = "INSERT INTO [Register]" & sql.InsertData
        Else
            ' An UPDATE targets the row through c_regID, so the object must hold the ID it was
            ' loaded or inserted with.
            sq = "UPDATE [Register]" & sql.UpdateData & " WHERE regID = " & c_regID
        End If

        Return sq

    End Function

End Class
