''' <summary>
''' Represents one row of the AutoMarks table as an object that loads itself, tracks edits and
''' writes itself back. The reader constructor, or the ID constructor when it finds a row, fills the
''' fields through LoadInfo, which then ends the loading phase. After that, a setter given a new
''' value sets Changed and raises IsChanged with the column name. Save sends the four editable
''' fields either as an insert, for an object built with ID 0, or as an update keyed by ID. It
''' raises Created or Saved on success and throws otherwise.
''' </summary>
Public Class AutoMarks
    ''' <summary>
    ''' Starts True so values set during construction are not counted as edits. Only LoadInfo clears
    ''' it, so an object built with ID 0 never reports changes.
    ''' </summary>
    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    ''' <summary>
    ''' Set only by the ID 0 constructor and cleared after a successful insert. Save uses it to
    ''' choose between INSERT and UPDATE.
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
    ''' ID
    ''' </summary>
    Public ReadOnly Property ID As Integer
        Get
            Return c_amkID
        End Get
    End Property
    ''' <summary>
    ''' Has no public setter. It is filled by LoadInfo or by the identity returned from the insert
    ''' in Save.
    ''' </summary>
    Private c_amkID As Integer
    ''' <summary>
    ''' GUID
    ''' </summary>
    Public Property GUID As Guid
        Get
            Return c_amkGUID
        End Get
        Set(value As Guid)
            ' Assigning an equal value returns early, so it neither marks the object changed nor
            ' raises IsChanged.
            If c_amkGUID = value Then Return
            If Not c_Loading Then
                c_Changed = True
                ' The event carries the column name, for example "amkGUID", not the property name.
                RaiseEvent IsChanged(Me, "amkGUID")
            End If
            c_amkGUID = value
        End Set
    End Property
    Private c_amkGUID As Guid
    ''' <summary>
    ''' Наименование
    ''' </summary>
    Public Property Title As String
        Get
            Return c_amkTitle
        End Get
        Set(value As String)
            If c_amkTitle = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "amkTitle")
            End If
            c_amkTitle = value
        End Set
    End Property
    Private c_amkTitle As String
    ''' <summary>
    ''' Актуальность
    ''' </summary>
    Public Property Active As Boolean
        Get
            Return c_amkActive
        End Get
        Set(value As Boolean)
            If c_amkActive = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "amkActive")
            End If
            c_amkActive = value
        End Set
    End Property
    Private c_amkActive As Boolean
    ''' <summary>
    ''' Данные для распознавания VIN'ов
    ''' </summary>
    Public Property VINdata As String
        Get
            Return c_amkVINdata
        End Get
        Set(value As String)
            If c_amkVINdata = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "amkVINdata")
            End If
            c_amkVINdata = value
        End Set
    End Property
    Private c_amkVINdata As String

    Public Overrides Function ToString() As String
        Return Me.Title
    End Function


    Public Event IsChanged(sender As Object, prop As String)
    Public Event Created(sender As Object)
    Public Event Saved(sender As Object)

    Private Sub LoadInfo(ByVal reader As soldaro.services.SessionReader)
        c_amkID = CInt(reader!amkID)
        ' Casts only when the reader yields a value; otherwise the field gets the Guid type's
        ' default.
        c_amkGUID = If(reader!amkGUID Is Nothing, Nothing, CType(reader!amkGUID, Guid))
        c_amkTitle = CStr(reader!amkTitle)
        c_amkActive = CBool(reader!amkActive)
        c_amkVINdata = CStr(reader!amkVINdata)
        ' Cleared last so the field assignments above raise no events. Setter calls after this
        ' point count as edits.
        c_Loading = False
    End Sub

    Public Sub New(reader As soldaro.services.SessionReader)
        Call LoadInfo(reader)
    End Sub

    Public Sub New(id As Integer, Optional connection As SqlClient.SqlConnection = Nothing)
        If id = 0 Then
            c_IsNew = True
        Else
            Dim rs As soldaro.services.SessionReader = Session.ExecuteReader("SELECT * FROM [AutoMarks] WHERE amkID = " & id, False, connection)
            ' If no row matches, LoadInfo is skipped. ID stays 0, IsNew stays False and the
            ' loading flag stays set.
            If rs.Read() Then Call LoadInfo(rs)
            rs.Close()
        End If
    End Sub

    Public Function Save(Optional connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim cmd As New services.SQL.classSQLCollection
        With cmd
            .Add("amkGUID", c_amkGUID.ToString, False)
            .Add("amkTitle", c_amkTitle, False)
            .Add("amkActive", c_amkActive, False)
            .Add("amkVINdata", c_amkVINdata, False)
        End With

        Dim q As String = ""
        If c_IsNew Then
            ' Appending SELECT @@IDENTITY makes the same batch return the generated key, which
            ' becomes the ID.
            q = "INSERT INTO [AutoMarks]" & cmd.InsertData() & " SELECT @@IDENTITY"
            c_amkID = CInt(Session.ExecuteScalar(q, False, connection))

            ' Success is judged by Session.LastException being empty. A failure throws rather than
            ' returning False, so the method only returns True.
            If (Session.LastException Is Nothing) Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent Created(Me)
                Return True
            End If
            Throw New Exception("Не удалось сохранить изменения в сведениях о марке автомобиля")
        End If

        q = "UPDATE [AutoMarks]" & cmd.UpdateData() & " WHERE amkID = "
        ' The integer ID is appended to the query as text.
        q &= c_amkID

        Session.Execute(q, False, connection)
        If (Session.LastException Is Nothing) Then
            c_Changed = False

            RaiseEvent Saved(Me)
            Return True
        End If
        Throw New Exception("Не удалось сохранить изменения в сведениях о марке автомобиля")
    End Function


End Class
