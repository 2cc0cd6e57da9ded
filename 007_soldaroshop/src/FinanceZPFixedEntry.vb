''' <summary>
''' Keeps one FinanceZPFixedEntry row in memory, tracks edits to it and writes it back through
''' Session. A constructor either takes a reader already on a row or queries by id, and id 0 instead
''' makes a new entry whose Ex document is an empty data root. Each setter stores a value only when
''' it differs and, once loading has finished, sets Changed and raises IsChanged with the column
''' name. Save builds its statement from SaveSQL, then inserts or updates depending on IsNew and
''' treats a missing Session.LastException as success before raising ObjectCreated or ObjectSaved.
''' SetEx and GetEx read and write named child elements under the data root of Ex.
''' </summary>
Public Class FinanceZPFixedEntry

    ''' <summary>
    ''' True while fields are being filled from the database, so setters skip change tracking;
    ''' LoadInfo clears it as its last step.
    ''' </summary>
    Private c_Loading As Boolean
    Private c_Changed As Boolean
    Private c_IsNew As Boolean

    Private c_zpfID As Integer
    ''' <summary>
    ''' New objects start with a fresh Guid; LoadInfo replaces it with the stored value.
    ''' </summary>
    Private c_zpfGUID As Guid = Guid.NewGuid
    Private c_zpfFix As Integer
    Private c_zpfZPS As Integer
    Private c_zpfSumIn As Double
    Private c_zpfSumOut As Double
    Private c_zpfPaySumm As Double
    Private c_zpfCreated As DateTime
    Private c_zpfAuthor As String
    Private c_zpfEx As Xml.XmlDocument
    Private c_zpfManual As Boolean

    'Events
    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    ''' <summary>
    ''' Raised only by Save after a successful insert, once ID holds the new key.
    ''' </summary>
    Public Event ObjectCreated(ByVal sender As Object)
    Public Event ObjectSaved(ByVal sender As Object)

    'Properties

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
            Return c_zpfID
        End Get
    End Property

    Public Property GUID() As Guid
        Get
            Return c_zpfGUID
        End Get
        Set(ByVal value As Guid)
            If Not c_zpfGUID = value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "zpfGUID")
                End If
                c_zpfGUID = value
            End If
        End Set
    End Property


    Public Property Fix() As Integer
        Get
            Return c_zpfFix
        End Get
        Set(ByVal value As Integer)
            If Not c_zpfFix = value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "zpfFix")
                End If
                c_zpfFix = value
            End If
        End Set
    End Property

    Public Property ZPS() As Integer
        Get
            Return c_zpfZPS
        End Get
        Set(ByVal value As Integer)
            If Not c_zpfZPS = value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "zpfZPS")
                End If
                c_zpfZPS = value
            End If
        End Set
    End Property

    Public Property SumIn() As Double
        Get
            Return c_zpfSumIn
        End Get
        Set(ByVal value As Double)
            If Not c_zpfSumIn = value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "zpfSumIn")
                End If
                c_zpfSumIn = value
            End If
        End Set
    End Property

    Public Property SumOut() As Double
        Get
            Return c_zpfSumOut
        End Get
        Set(ByVal value As Double)
            If Not c_zpfSumOut = value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "zpfSumOut")
                End If
                c_zpfSumOut = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Derived on each read, never stored or saved; SumIn 1500 and SumOut 200 give 1300.
    ''' </summary>
    Public ReadOnly Property Summ() As Double
        Get
            Return c_zpfSumIn - c_zpfSumOut
        End Get
    End Property

    Public Property PaySumm() As Double
        Get
            Return c_zpfPaySumm
        End Get
        Set(ByVal value As Double)
            If Not c_zpfPaySumm = value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "zpfPaySumm")
                End If
                c_zpfPaySumm = value
            End If
        End Set
    End Property

    Public Property Created() As DateTime
        Get
            Return c_zpfCreated
        End Get
        Set(ByVal value As DateTime)
            If c_zpfCreated <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "zpfCreated")
                End If
                c_zpfCreated = value
            End If
        End Set
    End Property

    Public Property Author() As String
        Get
            Return c_zpfAuthor
        End Get
        Set(ByVal value As String)
            If Not c_zpfAuthor = value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "zpfAuthor")
                End If
                c_zpfAuthor = value
            End If
        End Set
    End Property

    Public Property Ex() As Xml.XmlDocument
        Get
            Return c_zpfEx
        End Get
        Set(ByVal value As Xml.XmlDocument)
            ' Compares by InnerXml, so assigning another document with identical markup keeps the
            ' current instance and reports no change.
            If Not c_zpfEx.InnerXml = value.InnerXml Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "zpfEx")
                End If
                c_zpfEx = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Creates the element under data on first use, then overwrites its text. It edits Ex in place
    ''' without setting Changed or raising IsChanged, but Save still writes the current InnerXml.
    ''' </summary>
    Public Sub SetEx(ByVal name As String, ByVal value As String)
        If c_zpfEx("data")(name) Is Nothing Then
            c_zpfEx("data").AppendChild(c_zpfEx.CreateElement(name))
        End If
        c_zpfEx("data")(name).InnerText = value
    End Sub

    ''' <summary>
    ''' Returns def when no element of that name exists under data; with data holding x with text 5,
    ''' GetEx("x", "0") gives "5" and GetEx("y", "0") gives "0". No return type is declared, so
    ''' callers get Object.
    ''' </summary>
    Public Function GetEx(ByVal name As String, Optional ByVal def As String = "")
        If c_zpfEx("data")(name) Is Nothing Then
            Return def
        End If
        Return c_zpfEx("data")(name).InnerText
    End Function

    Public Property Manual() As Boolean
        Get
            Return c_zpfManual
        End Get
        Set(ByVal value As Boolean)
            If Not c_zpfManual = value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "zpfManual")
                End If
                c_zpfManual = value
            End If
        End Set
    End Property

    'Methods
    'Private
    Private Sub LoadInfo(ByVal reader As soldaro.services.SessionReader)
        ' Columns are read by name and converted implicitly to the field types.
        c_zpfID = reader("zpfID")
        c_zpfGUID = reader("zpfGUID")
        c_zpfFix = reader("zpfFix")
        c_zpfZPS = reader("zpfZPS")
        c_zpfSumIn = reader("zpfSumIn")
        c_zpfSumOut = reader("zpfSumOut")
        c_zpfPaySumm = reader("zpfPaySumm")
        c_zpfCreated = reader("zpfCreated")
        c_zpfAuthor = reader("zpfAuthor")
        ' A fresh document is parsed from the stored markup, so Reload discards any SetEx edits
        ' not yet saved.
        c_zpfEx = New Xml.XmlDocument()
        c_zpfEx.LoadXml(reader("zpfEx"))
        c_zpfManual = reader("zpfManual")
        ' Cleared only after every field is set, so the assignments above never count as edits.
        c_Loading = False
    End Sub

    'Public
    Public Sub New(ByVal reader As services.SessionReader)
        ' Does not call Read; the caller must have moved the reader onto a row before passing it.
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        LoadInfo(reader)
    End Sub

    Public Sub New(ByVal id As Integer, Optional ByVal connection As System.Data.SqlClient.SqlConnection = Nothing)
        c_Loading = True
        c_Changed = False
        c_IsNew = False

        ' Zero marks a new entry that Save will insert; the data root gives SetEx and GetEx
        ' somewhere to work.
        If id = 0 Then
            c_IsNew = True
            c_zpfEx = New Xml.XmlDocument()
            c_zpfEx.LoadXml("<data />")
            c_Loading = False
        Else
            Dim reader As services.SessionReader = Session.ExecuteReader("SELECT * FROM [FinanceZPFixedEntry] WHERE zpfID = " & id, , connection)
            ' If no row matches, fields keep their defaults, IsNew stays False and c_Loading stays
            ' True, so later setters store values without marking Changed.
            If reader.Read Then
                LoadInfo(reader)
            End If
            reader.Close()
        End If
    End Sub

    Public Sub Reload()
        ' A new entry has no row to read, so nothing is reloaded.
        If IsNew Then Return
        ' Runs on Session's default connection, unlike the constructor, which can take one.
        Dim reader As services.SessionReader = Session.ExecuteReader("SELECT * FROM [FinanceZPFixedEntry] WHERE zpfID = " & c_zpfID)
        If reader.Read Then
            LoadInfo(reader)
        End If
        reader.Close()
    End Sub

    Public Function Save(Optional ByVal connection As System.Data.SqlClient.SqlConnection = Nothing) As Boolean
        ' The statement is built before IsNew changes, so INSERT or UPDATE follows the state at
        ' call time.
        Dim sql As String = SaveSQL()
        If c_IsNew Then
            ' The scalar is the key returned by the SELECT @@IDENTITY that SaveSQL appends.
            c_zpfID = Session.ExecuteScalar(sql, , connection)
            ' Success is judged only by Session.LastException; on failure IsNew and Changed keep
            ' their values and False is returned.
            If Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            End If
        Else
            Session.Execute(sql, , connection)
            If Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent ObjectSaved(Me)
                Return True
            End If
        End If
        Return False
    End Function

    Public Function SaveSQL() As String
        ' Holds column name and value pairs that become the column list of either statement; Ex is
        ' stored as its markup string.
        Dim sql As New services.SQL.classSQLCollection
        With sql
            .Add("zpfGUID", c_zpfGUID)
            .Add("zpfFix", c_zpfFix)
            .Add("zpfZPS", c_zpfZPS)
            .Add("zpfSumIn", c_zpfSumIn)
            .Add("zpfSumOut", c_zpfSumOut)
            .Add("zpfPaySumm", c_zpfPaySumm)
            .Add("zpfEx", c_zpfEx.InnerXml)
            .Add("zpfManual", c_zpfManual)
        End With
        Dim result As String = ""
        If c_IsNew Then
            ' The trailing SELECT @@IDENTITY makes ExecuteScalar return the new key.
            result = "INSERT INTO [FinanceZPFixedEntry]" & sql.InsertData() & " SELECT @@IDENTITY"
        Else
            ' Restricts the update to this entry's own key.
            result = "UPDATE [FinanceZPFixedEntry]" & sql.UpdateData() & " WHERE zpfID = " & c_zpfID
        End If
        Return result
    End Function

End Class
