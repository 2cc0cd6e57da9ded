''' <summary>
''' Holds one row of the AutoComplects table as an editable object that tracks changes, with a name,
''' full name, sale and minimum price, description, model, car modification and active flag. Field
''' values arrive in one of three ways: LoadInfo copies them from a SessionReader row, a new
''' instance starts from defaults, or the property setters change them one at a time. Once loading
''' has finished, each setter that receives a different value sets Changed and raises IsChanged.
''' Save writes the fields back with an INSERT for new objects or an UPDATE by ID, then raises
''' Created or Saved. Edit hands the instance to a dialog.
''' </summary>
Public Class AutoComplects

    ''' <summary>
    ''' Starts True and is cleared only at the end of LoadInfo, so assignments made during loading
    ''' raise no events. An instance built with id 0, or whose id matched no row, never runs
    ''' LoadInfo. Its setters therefore never set Changed or raise IsChanged.
    ''' </summary>
    Private c_Loading As Boolean = True
    ''' <summary>
    ''' Set by any setter once loading has finished. It is cleared only after a successful UPDATE in
    ''' Save; the INSERT path leaves it as it was.
    ''' </summary>
    Private c_Changed As Boolean = False
    Private c_IsNew As Boolean = False

    Private c_aclID As Integer
    ''' <summary>
    ''' Every instance gets a fresh GUID at construction, and LoadInfo replaces it with the stored
    ''' value for existing rows.
    ''' </summary>
    Private c_aclGUID As Guid = Guid.NewGuid
    Private c_aclModel As Integer = 0
    Private c_aclTitle As String = ""
    Private c_aclFullTitle As String = ""
    Private c_aclSalePrice As Double = 0
    Private c_aclDescription As String = ""
    Private c_aclCarModification As Integer = 0
    Private c_aclActive As Boolean = True
    Private c_aclMinPrice As Double = 0


    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event Created(ByVal sender As Object)
    Public Event Saved(ByVal sender As Object)

    Public Overrides Function ToString() As String
        ' Appends the full title in parentheses only when it is non-empty and differs from the
        ' title. For example, Title "A" with FullTitle "B" gives "A (B)", while FullTitle "" or
        ' "A" gives just "A".
        Return c_aclTitle & If(c_aclTitle <> c_aclFullTitle And c_aclFullTitle <> "", " (" & c_aclFullTitle & ")", "")
    End Function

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
            Return c_aclID
        End Get
    End Property
    Public Property GUID As Guid
        Get
            Return c_aclGUID
        End Get
        Set(ByVal value As Guid)
            ' All setters follow this pattern: nothing happens when the value is unchanged.
            ' IsChanged is raised before the field is assigned, so a handler that reads the
            ' property still sees the old value. The prop argument is the table column name, not
            ' the property name.
            If c_aclGUID <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "aclGUID")
                End If
                c_aclGUID = value
            End If
        End Set
    End Property

    Public Property Model As Integer
        Get
            Return c_aclModel
        End Get
        Set(ByVal value As Integer)
            If c_aclModel <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "aclModel")
                End If
                c_aclModel = value
            End If
        End Set
    End Property

    Public Property CarModification As Integer
        Get
            Return c_aclCarModification
        End Get
        Set(ByVal value As Integer)
            If c_aclCarModification <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "aclCarModification")
                End If
                c_aclCarModification = value
            End If
        End Set
    End Property

    Public Property Title As String
        Get
            Return c_aclTitle
        End Get
        Set(ByVal value As String)
            If c_aclTitle <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "aclTitle")
                End If
                c_aclTitle = value
            End If
        End Set
    End Property
    Public Property FullTitle As String
        Get
            Return c_aclFullTitle
        End Get
        Set(ByVal value As String)
            If c_aclFullTitle <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "aclFullTitle")
                End If
                c_aclFullTitle = value
            End If
        End Set
    End Property

    Public Property Description As String
        Get
            Return c_aclDescription
        End Get
        Set(ByVal value As String)
            If c_aclDescription <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "aclDescription")
                End If
                c_aclDescription = value
            End If
        End Set
    End Property
    Public Property SalePrice As Double
        Get
            Return c_aclSalePrice
        End Get
        Set(ByVal value As Double)
            If c_aclSalePrice <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "aclSalePrice")
                End If
                c_aclSalePrice = value
            End If
        End Set
    End Property
    Public Property MinPrice As Double
        Get
            Return c_aclMinPrice
        End Get
        Set(ByVal value As Double)
            If c_aclMinPrice <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "aclMinPrice")
                End If
                c_aclMinPrice = value
            End If
        End Set
    End Property
    Public Property Active As Boolean
        Get
            Return c_aclActive
        End Get
        Set(ByVal value As Boolean)
            If c_aclActive <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "aclActive")
                End If
                c_aclActive = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Writes the backing fields directly rather than through the setters, so no IsChanged events
    ''' fire. The reader must already be positioned on a row that has all these columns.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As soldaro.services.SessionReader)

        c_aclID = reader.Item("aclID")
        c_aclGUID = reader.Item("aclGUID")
        c_aclModel = reader.Item("aclModel")
        c_aclTitle = reader.Item("aclTitle")
        c_aclFullTitle = reader.Item("aclFullTitle")
        c_aclSalePrice = reader.Item("aclSalePrice")
        c_aclDescription = reader.Item("aclDescription")
        c_aclCarModification = reader.Item("aclCarModification")
        c_aclActive = reader.Item("aclActive")
        c_aclMinPrice = reader.Item("aclMinPrice")

        c_Loading = False
    End Sub

    ''' <summary>
    ''' Builds from a reader the caller has already advanced to a row; IsNew stays False, so Save
    ''' will issue an UPDATE.
    ''' </summary>
    Public Sub New(ByVal reader As soldaro.services.SessionReader)
        LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' An id of 0 marks the object as new, so the first Save inserts it. Any other id is looked up,
    ''' and if no row matches, the fields keep their defaults while IsNew stays False and ID stays
    ''' 0.
    ''' </summary>
    Public Sub New(Optional ByVal id As Integer = 0, Optional ByVal connection As SqlClient.SqlConnection = Nothing)

        If id = 0 Then
            c_IsNew = True
        Else
            ' The integer id is concatenated straight into the query text; the optional connection
            ' is passed through to Session.
            Dim _reader As soldaro.services.SessionReader = Session.ExecuteReader("SELECT * FROM [AutoComplects] WHERE aclID = " & id, False, connection)
            If _reader.Read Then
                LoadInfo(_reader)
            End If
            _reader.Close()
        End If
    End Sub
    ''' <summary>
    ''' Returns False when the insert yields no key or the update fails; otherwise returns True.
    ''' </summary>
    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
        ' Collects column/value pairs for both INSERT and UPDATE. aclID is left out because the
        ' database assigns it.
        Dim sql As New soldaro.services.SQL.classSQLCollection
        With sql
            ' The GUID is sent as its string form.
            .Add("aclGUID", c_aclGUID.ToString, False)
            .Add("aclModel", c_aclModel, False)
            .Add("aclTitle", c_aclTitle, False)
            .Add("aclFullTitle", c_aclFullTitle, False)
            .Add("aclSalePrice", c_aclSalePrice, False)
            .Add("aclDescription", c_aclDescription, False)
            .Add("aclCarModification", c_aclCarModification, False)
            .Add("aclActive", c_aclActive, False)
            .Add("aclMinPrice", c_aclMinPrice, False)
        End With

        Dim _sqlq As String = ""
        If c_IsNew Then
            ' SELECT @@IDENTITY runs in the same batch so that ExecuteScalar returns the key
            ' generated by this insert.
            _sqlq = "INSERT INTO [AutoComplects]" & sql.InsertData & " SELECT @@IDENTITY"
            Dim _newID As Object = Session.ExecuteScalar(_sqlq, False, connection)
            If _newID Is Nothing OrElse IsDBNull(_newID) Then
                Return False
            End If
            ' Once the new key is stored and IsNew is cleared, later Save calls take the UPDATE
            ' branch.
            c_aclID = _newID
            c_IsNew = False
            RaiseEvent Created(Me)

            Return True
        Else
            ' Updates every listed column for this ID, whether or not Changed is set.
            _sqlq = "UPDATE [AutoComplects]" & sql.UpdateData & " WHERE aclID = "
            _sqlq &= c_aclID

            Session.Execute(_sqlq, False, connection)
            ' Failure is detected through Session.LastException rather than a thrown exception, so
            ' Changed stays True and Saved is not raised.
            If Session.LastException IsNot Nothing Then Return False
            c_Changed = False
            RaiseEvent Saved(Me)

            Return True
        End If
    End Function
    ''' <summary>
    ''' Opens the complectation dialog on this same instance, so edits made there go through the
    ''' setters above; the dialog's result is returned unchanged.
    ''' </summary>
    Public Function Edit() As Boolean
        Dim dlg As New frmAddComplectation
        Return dlg.Edit(Me)
    End Function

End Class
