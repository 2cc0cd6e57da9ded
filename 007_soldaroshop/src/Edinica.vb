''' <summary>
''' Edinica holds one row of the [Edinica] table, either built from a reader row that is already
''' open or fetched by its edID. c_Loading keeps the setters silent until LoadInfo has run. After
''' that, each real edit sets Changed and raises IsChanged with the column name. Save either inserts
''' the row or updates it, depending on IsNew.
''' </summary>
Public Class Edinica
    ''' <summary>
    ''' c_Loading starts True, and only LoadInfo sets it False.
    ''' </summary>
    Dim c_Loading As Boolean = True, c_Changed As Boolean = False, c_IsNew As Boolean = False

    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event Created(ByVal sender As Object)
    Public Event Saved(ByVal sender As Object)

    Public Overrides Function ToString() As String
        Return Me.Name
    End Function

    #Region "Base Property"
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
    #End Region

    #Region "[Edinica] properties"
    Dim c_edID As Integer
    Public Property ID As Integer
        Get
            Return c_edID
        End Get
        Set(ByVal value As Integer)
            ' Assigning the same value returns early, so no event is raised and Changed stays as
            ' it was.
            If c_edID = value Then Return
            If c_Loading = False Then
                c_Changed = True
                ' The event fires before the field is assigned, so handlers that read ID still see
                ' the old value.
                RaiseEvent IsChanged(Me, "edID")
            End If
            c_edID = value
        End Set
    End Property

    Dim c_edName As String
    Public Property Name As String
        Get
            Return c_edName
        End Get
        Set(ByVal value As String)
            If c_edName = value Then Return
            If c_Loading = False Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "edName")
            End If
            c_edName = value
        End Set
    End Property

    Dim c_edCode As String
    Public Property Code As String
        Get
            Return c_edCode
        End Get
        Set(ByVal value As String)
            If c_edCode = value Then Return
            If c_Loading = False Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "edCode")
            End If
            c_edCode = value
        End Set
    End Property
    #End Region

    #Region "Consructors"
    Private Sub LoadInfo(ByVal reader As soldaro.services.Session.ReaderArgs)
		c_edID = reader.Values("edID")
		c_edName = reader.Values("edName")
		c_edCode = reader.Values("edCode")
        c_Loading = False
    End Sub

    Public Sub New(ByVal reader As soldaro.services.Session.ReaderArgs)
        LoadInfo(reader)
    End Sub

    Public Sub New(ByVal id As Integer)
		' With id 0 no query runs and the fields keep their defaults. c_Loading also stays True,
		' so edits made before Save raise no IsChanged.
		If id = 0 Then
			c_IsNew = True
			Return
		End If
        Program.Session.ExecuteReader(String.Format("SELECT * FROM [Edinica] WHERE edID = {0}", id),
            Sub(sqlReader)
                ' Only the first row is read. If no row matches, LoadInfo never runs and the
                ' fields keep their defaults.
                If sqlReader.Read = True Then
                    LoadInfo(sqlReader)
                End If
            End Sub, 60)
    End Sub
    #End Region

    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
		Dim data As New soldaro.services.SQL.classSQLCollection
		With data
			' edID is left out of the column set. The insert gets it from the identity, and the
			' update uses it only in WHERE.
			.Add("edName", c_edName, False)
			.Add("edCode", c_edCode, False)
		End With
		Dim sql As String = ""
		If c_IsNew = True Then
			' The appended SELECT @@IDENTITY makes ExecuteScalar return the new row's edID.
			sql = "INSERT INTO [Edinica]" & data.InsertData() & " SELECT @@IDENTITY"
			c_edID = Program.Session.ExecuteScalar(sql, False, connection)
			' Once this is cleared, later calls to Save take the UPDATE path.
			c_IsNew = False
			RaiseEvent Created(Me)
			Return True
		Else
			sql = "UPDATE [Edinica]" & data.UpdateData() & " WHERE edID = "
			' & turns the integer into text, so edID 5 gives "... WHERE edID = 5".
			sql &= c_edID
			Program.Session.Execute(sql, False, connection)
			c_Changed = False
			RaiseEvent Saved(Me)
			Return True
		End If
    End Function
End Class
