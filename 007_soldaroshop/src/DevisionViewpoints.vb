' Represents one row of the DevisionViewpoints table, a title and URL tied to a warehouse id, as
' an editable object. It uses the same pattern as Devision: a loading flag, setters that mark
' changes and raise IsChanged, and Save choosing INSERT or UPDATE from IsNew. Rows are read
' through a SessionReader, which the id constructor closes itself.
Imports soldaro.services.SQL

Public Class DevisionViewpoints
    ''' <summary>
    ''' True while a constructor fills fields, so setters do not mark changes; LoadInfo clears it,
    ''' or the id constructor clears it for a new record.
    ''' </summary>
    Private c_Loading As Boolean
    Private c_Changed As Boolean
    Private c_IsNew As Boolean
    Private c_ddvpID As Integer
    Private c_ddvpWarehouse As Integer
    Private c_ddvpTitle As String
    Private c_ddvpURL As String

    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event Created(ByVal sender As Object)
    Public Event Saved(ByVal sender As Object)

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
            Return c_ddvpID
        End Get
    End Property

    Public Property Warehouse As Integer
        Get
            Return c_ddvpWarehouse
        End Get
        Set(ByVal value As Integer)
            ' Equal values are ignored; the event fires before the field changes, so handlers see
            ' the old value.
            If (Not (c_ddvpWarehouse = value)) Then
                If (Not (c_Loading)) Then
                    c_Changed = true
                    RaiseEvent IsChanged(Me, "ddvpWarehouse")
                End If
                c_ddvpWarehouse = value
            End If
        End Set
    End Property

    Public Property Title As String
        Get
            Return c_ddvpTitle
        End Get
        Set(ByVal value As String)
            If (Not (c_ddvpTitle = value)) Then
                If (Not (c_Loading)) Then
                    c_Changed = true
                    RaiseEvent IsChanged(Me, "ddvpTitle")
                End If
                c_ddvpTitle = value
            End If
        End Set
    End Property

    Public Property URL As String
        Get
            Return c_ddvpURL
        End Get
        Set(ByVal value As String)
            If (Not (c_ddvpURL = value)) Then
                If (Not (c_Loading)) Then
                    c_Changed = true
                    RaiseEvent IsChanged(Me, "ddvpURL")
                End If
                c_ddvpURL = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Reads each column by name with implicit conversion, then ends loading so later setter calls
    ''' are tracked.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As soldaro.services.SessionReader)
        c_ddvpID = reader("ddvpID")
        c_ddvpWarehouse = reader("ddvpWarehouse")
        c_ddvpTitle = reader("ddvpTitle")
        c_ddvpURL = reader("ddvpURL")
        c_Loading = False
    End Sub

    Public Sub New(ByVal reader As soldaro.services.SessionReader)
        c_Loading = True
        c_Changed = False
        c_IsNew = false
        LoadInfo(reader)
    End Sub

    Public Sub New(ByVal id As Integer, Optional connection As SqlClient.SqlConnection = Nothing)
        c_Loading = True
        c_Changed = False
        c_IsNew = false

        ' Id 0 means a new record that Save will INSERT.
        If (id = 0) Then
            c_IsNew = true
            c_Loading = False
        Else
            ' Only the first row is read and the reader is then closed; if no row matches, loading
            ' never ends, so setters never mark changes.
            Dim reader = Program.Session.ExecuteReader("SELECT * FROM [DevisionViewpoints] WHERE ddvpID = " & id,, connection)
            If (reader.Read) Then LoadInfo(reader)
            reader.Close()
        End If
    End Sub

    Public Function Save(Optional connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim sqlParams = New services.SQL.classSQLCollection()
        With sqlParams
            ' ddvpID is left out because the database assigns it on insert.
            .Add("ddvpWarehouse", c_ddvpWarehouse)
            .Add("ddvpTitle", c_ddvpTitle)
            .Add("ddvpURL", c_ddvpURL)
        End With

        Dim sql = ""
        If (c_IsNew) Then
            sql = "INSERT INTO [DevisionViewpoints]" &
                  sqlParams.InsertData &
                  " SELECT @@IDENTITY"
            ' The trailing SELECT @@IDENTITY makes ExecuteScalar return the new row's id.
            c_ddvpID = Program.Session.ExecuteScalar(sql,, connection)
            c_IsNew = false
            c_Changed = false
            RaiseEvent Created(Me)
            Return True
        Else
            sql = "UPDATE [DevisionViewpoints]" &
                  sqlParams.UpdateData &
                  " WHERE ddvpID = "
            ' The numeric id is appended, e.g. ID 7 ends the statement with "WHERE ddvpID = 7".
            sql &= c_ddvpID
            Program.Session.Execute(sql,, connection)
            c_Changed = false
            RaiseEvent Saved(Me)
            Return True
        End If
    End Function

    Public Overrides Function ToString() As String
        ' Displays show the viewpoint title.
        Return Title
    End Function
End Class
