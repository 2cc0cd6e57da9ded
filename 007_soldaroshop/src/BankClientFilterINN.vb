' Maps one row of the BankClientFilterINN table to an editable object with a SrcINN and DestINN
' value, keyed by bifID. Objects are built either from an already positioned reader (GetFilters
' does this for every row) or by id, where id 0 gives an unsaved new object. LoadInfo copies the
' columns and ends the loading phase. After that, setters mark the object changed and raise
' IsChanged. Save takes its statement from SaveSQL, which picks INSERT or UPDATE from c_IsNew, and
' judges success only by Program.Session.LastException being Nothing.
Imports soldaro.services
Imports soldaro.services.SQL

Public Class BankClientFilterINN

    ''' <summary>
    ''' Wraps every table row through one reader; the reader is closed after the loop, so each
    ''' object must copy its values in LoadInfo rather than keep the reader.
    ''' </summary>
    Public Shared Function GetFilters() As List(Of BankClientFilterINN)
        Dim L As New List(Of BankClientFilterINN)
        Dim R = Program.Session.ExecuteReader("select * from [dbo].[BankClientFilterINN]", False, Nothing)
        Do While R.Read
            L.Add(New BankClientFilterINN(R))
        Loop
        R.Close()
        Return L
    End Function

    ''' <summary>
    ''' The prop argument carries the column name, e.g. "bifSrcINN", not the property name.
    ''' </summary>
    Public Event IsChanged(sender As Object, prop As String)
    Public Event ObjectCreated(ByVal sender As Object)
    Public Event ObjectSaved(ByVal sender As Object)

#Region "Internal data"
    ''' <summary>
    ''' While this is True, setters store values silently. It becomes False only in LoadInfo, so
    ''' objects created with id 0, or whose id matches no row, never track changes or raise
    ''' IsChanged.
    ''' </summary>
    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    Private c_IsNew As Boolean = False


    Private c_bifID As Integer
    Private c_bifSrcINN As String = ""
    Private c_bifDestINN As String = ""

#End Region

#Region "Props"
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
            Return c_bifID
        End Get
    End Property

    Public Property SrcINN As String
        Get
            Return c_bifSrcINN
        End Get
        Set(value As String)
            ' Assigning an equal string does nothing: no flag, no event.
            If c_bifSrcINN <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bifSrcINN")
                End If
                c_bifSrcINN = value
            End If
        End Set
    End Property
    Public Property DestINN As String
        Get
            Return c_bifDestINN
        End Get
        Set(value As String)
            If c_bifDestINN <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bifDestINN")
                End If
                c_bifDestINN = value
            End If
        End Set
    End Property

#End Region

    Private Sub LoadInfo(reader As services.SessionReader)
        c_bifID = reader("bifID")
        c_bifSrcINN = reader("bifSrcINN")
        c_bifDestINN = reader("bifDestINN")
        ' Resetting both flags makes a freshly loaded or reloaded object report no changes, while
        ' later setter calls are tracked.
        c_Changed = False
        c_Loading = False
    End Sub

    Public Sub New(reader As SessionReader)
        LoadInfo(reader)
    End Sub


    ''' <summary>
    ''' A non-zero id with no matching row leaves ID 0 and empty strings, while IsNew stays False.
    ''' </summary>
    Public Sub New(id As Integer, Optional connection As SqlClient.SqlConnection = Nothing)
        If id = 0 Then
            c_IsNew = True
        Else
            Dim R As services.SessionReader = Program.Session.ExecuteReader("SELECT * FROM [BankClientFilterINN] WHERE bifID = " & id, False, connection)
            If R.Read Then
                LoadInfo(R)
            End If
            R.Close()
        End If
    End Sub

    ''' <summary>
    ''' Re-reads the stored row and discards unsaved edits; a new object has no row, so it is
    ''' skipped.
    ''' </summary>
    Public Sub Reload()
        If IsNew Then Return
        Dim R As services.SessionReader = Program.Session.ExecuteReader("SELECT * FROM [BankClientFilterINN] WHERE bifID = " & c_bifID, False, Nothing)
        If R.Read Then
            LoadInfo(R)
        End If
        R.Close()
    End Sub

    ''' <summary>
    ''' Returns True only when the session reports no LastException. On failure the flags are left
    ''' as they were and no event is raised. After a successful insert the object switches to update
    ''' mode, so a second Save issues an UPDATE.
    ''' </summary>
    Public Function Save(Optional connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim SQL As String = SaveSQL()
        If c_IsNew Then
            ' The scalar result becomes the new ID because SaveSQL appends SELECT @@IDENTITY to
            ' the INSERT.
            c_bifID = Program.Session.ExecuteScalar(SQL, False, connection)
            If Program.Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            End If
        Else
            Program.Session.Execute(SQL, False, connection)
            If Program.Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent ObjectSaved(Me)
                Return True
            End If
        End If
        Return False
    End Function

    Public Function SaveSQL() As String
        Dim S As New classSQLCollection
        With S
            .Add("bifSrcINN", c_bifSrcINN, False)
            .Add("bifDestINN", c_bifDestINN, False)
        End With

        Dim SQL As String = ""
        If c_IsNew Then
            ' The identity query runs in the same batch as the INSERT, which is what lets Save
            ' read back the generated bifID.
            SQL = "INSERT INTO [BankClientFilterINN]" & S.InsertData() & " SELECT @@IDENTITY"
        Else
            ' The row is targeted by c_bifID, so an object loaded from a missing row would update
            ' bifID 0.
            SQL = "UPDATE [BankClientFilterINN]" & S.UpdateData() & " WHERE bifID = " & c_bifID
        End If
        Return SQL
    End Function


End Class
