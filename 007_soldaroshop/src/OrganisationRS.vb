' Wraps one row of the OrganisationRS table as an editable object. The constructors fill it from
' an open reader, look it up by account number or by rsID, or start a blank new record. The
' property setters store edits and flag changes, and Save writes the fields back with an INSERT or
' an UPDATE. The shared c_Loading flag decides whether edits are tracked, and only LoadInfo clears
' it.
Imports soldaro.services

Public Class OrganisationRS
    ''' <summary>
    ''' While this is True, setters store values without setting Changed or raising IsChanged.
    ''' Records that never pass through LoadInfo (id 0, or an unknown number) keep it True, so their
    ''' edits are never flagged.
    ''' </summary>
    Dim c_Loading As Boolean = True
    Dim c_Changed As Boolean = False
    Dim c_IsNew As Boolean = False

    Dim c_rsID As Integer
    Dim c_rsName As String = ""
    Dim c_rsOrg As Integer = 0
    Dim c_rsNumber As String = ""
    Dim c_rsBIK As String = ""
    Dim c_rsOpen As Date = Today
    ''' <summary>
    ''' Nothing for a Date is its minimum value. It stays that way when the column is NULL, and Save
    ''' writes whatever value is held.
    ''' </summary>
    Dim c_reClosed As Date = Nothing

    ''' <summary>
    ''' prop carries the column name, not the property name, e.g. "rsOrg" when Firm changes.
    ''' </summary>
    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event Created(ByVal sender As Object)
    Public Event Saved(ByVal sender As Object)

    Public Overrides Function ToString() As String
        Return Name
    End Function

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
            Return c_rsID
        End Get
    End Property

    Public Property Name() As String
        Get
            Return c_rsName
        End Get
        Set(ByVal Value As String)
            ' Assigning the current value does nothing. A real change outside loading sets Changed
            ' and raises IsChanged before the field is updated, so handlers that read Name still
            ' see the old value.
            If c_rsName <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "rsName")
                End If
                c_rsName = Value
            End If
        End Set
    End Property

    Public Property Firm() As Integer
        Get
            Return c_rsOrg
        End Get
        Set(ByVal Value As Integer)
            If c_rsOrg <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "rsOrg")
                End If
                c_rsOrg = Value
            End If
        End Set
    End Property

    Public Property Number() As String
        Get
            Return c_rsNumber
        End Get
        Set(ByVal Value As String)
            If c_rsNumber <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "rsNumber")
                End If
                c_rsNumber = Value
            End If
        End Set
    End Property

    Public Property BIK() As String
        Get
            Return c_rsBIK
        End Get
        Set(ByVal Value As String)
            If c_rsBIK <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "rsBIK")
                End If
                c_rsBIK = Value
            End If
        End Set
    End Property

    Public Property sOpen() As Date
        Get
            Return c_rsOpen
        End Get
        Set(ByVal Value As Date)

            If c_rsOpen <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "rsOpen")
                End If
                c_rsOpen = Value
            End If
        End Set
    End Property

    Public Property Closed() As Date
        Get
            Return c_reClosed
        End Get
        Set(ByVal Value As Date)
            If c_reClosed <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "reClosed")
                End If
                c_reClosed = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Reads each column by name and assumes every column except reClosed is non-NULL. Clearing
    ''' c_Loading last means the assignments above are not counted as edits.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As SessionReader)
        c_rsID = reader("rsID")
        c_rsName = reader("rsName")
        c_rsOrg = reader("rsOrg")
        c_rsNumber = reader("rsNumber")
        c_rsBIK = reader("rsBIK")
        c_rsOpen = reader("rsOpen")

        ' When reClosed is NULL, c_reClosed keeps its default instead of taking the NULL.
        If Not IsDBNull(reader("reClosed")) Then c_reClosed = reader("reClosed")
        c_Loading = False
    End Sub

    ''' <summary>
    ''' The reader must already be positioned on a row, and the caller keeps ownership of it.
    ''' </summary>
    Public Sub New(ByVal reader As SessionReader)
        LoadInfo(reader)
    End Sub

    Public Sub New(ByVal number As String, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        ' Only the length is checked, so any 20-character string passes. Single quotes are doubled
        ' before the number is put into the query text.
        If number.Length <> 20 Then Throw New Exception("Не верный номер расчетного счета")

        Dim rd = Session.ExecuteReader("SELECT * FROM [OrganisationRS] WHERE [rsNumber] = '" & number.Replace("'", "''") & "'", False, connection)
        If rd.Read() Then
            LoadInfo(rd)
        Else
            ' If no row matches, the object becomes a new record with only the number set.
            c_IsNew = True
            c_rsNumber = number
        End If
        rd.Close()
    End Sub

    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        ' An id of 0 means a blank new record, and no query is run.
        If id = 0 Then
            c_IsNew = True
        Else
            Dim rd = Session.ExecuteReader("SELECT * FROM [OrganisationRS] WHERE rsID = " & id, False, connection)
            ' If no row matches, the fields keep their defaults and IsNew stays False, so Save
            ' takes the UPDATE path with rsID 0.
            If rd.Read() Then LoadInfo(rd)
            rd.Close()
        End If
    End Sub

    ''' <summary>
    ''' Both paths send the same six columns built here and return True. The optional connection is
    ''' passed through to Session unchanged.
    ''' </summary>
    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim data As New SQL.classSQLCollection
        With data
            .Add("rsName", c_rsName, False)
            .Add("rsOrg", c_rsOrg, False)
            .Add("rsNumber", c_rsNumber, False)
            .Add("rsBIK", c_rsBIK, False)
            .Add("rsOpen", c_rsOpen, False)
            .Add("reClosed", c_reClosed, False)
        End With
        Dim strSQL = ""
        If c_IsNew Then
            ' The trailing SELECT @@IDENTITY returns the new key, which becomes ID. IsNew is then
            ' cleared, so the next Save updates this row.
            strSQL = "INSERT INTO [OrganisationRS]" & data.InsertData() & " SELECT @@IDENTITY"
            c_rsID = Session.ExecuteScalar(strSQL, False, connection)
            c_IsNew = False
            RaiseEvent Created(Me)
            Return True
        Else
            strSQL = "UPDATE [OrganisationRS]" & data.UpdateData() & " WHERE rsID = "
            strSQL &= c_rsID

            Session.Execute(strSQL, False, connection)
            ' Changed is reset only on this UPDATE path. A successful insert leaves it as it was.
            c_Changed = False
            RaiseEvent Saved(Me)
            Return True
        End If
    End Function


End Class
