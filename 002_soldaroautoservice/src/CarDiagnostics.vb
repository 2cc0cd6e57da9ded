' Maps one row of the CarDiagnostics table onto an object that tracks its own edits and writes
' itself back. Fields are filled either by LoadInfo from a SessionReader row or by the id
' constructor. Until loading finishes, c_Loading suppresses change tracking, and only afterwards
' do setters mark Changed and raise IsChanged. Extra values live as child elements of the root
' "data" in the XML document Ex, reached through GetEx and SetEx. Save takes its statement from
' SaveSQL, which is an INSERT for a new object and an UPDATE otherwise, and on success clears
' Changed and raises ObjectCreated or ObjectSaved.
Imports soldaro.services

Public Class CarDiagnostics
    ''' <summary>
    ''' LoadInfo clears this flag, and so does the constructor for a new object (id 0). Until then
    ''' setters do not set Changed or raise IsChanged.
    ''' </summary>
    Private c_Loading As Boolean = True
    ''' <summary>
    ''' Set by any setter that changes a value after loading. It is cleared only by a successful
    ''' Save or by a Reload that finds the row.
    ''' </summary>
    Private c_Changed As Boolean = False
    ''' <summary>
    ''' True only after construction with id 0. SaveSQL and Save choose INSERT while it is set,
    ''' Reload exits early, and a successful insert clears it.
    ''' </summary>
    Private c_IsNew As Boolean = False

    ''' <summary>
    ''' No setter exposes this. It is assigned by LoadInfo or by Save from the inserted identity,
    ''' and Reload and the UPDATE statement use it in their WHERE clause.
    ''' </summary>
    Private c_cdrID As Integer
    Private c_cdrGUID As Guid
    Private c_cdrCreated As Date
    Private c_cdrAuthor As String
    Private c_cdrCar As Integer
    Private c_cdrDevision As Integer
    Private c_cdrType As Integer
    Private c_cdrResult As Boolean
    Private c_cdrResultDescription As String
    Private c_cdrFixed As Date
    Private c_cdrNaryad As Integer
    ''' <summary>
    ''' Each constructor path and LoadInfo give this a fresh document, so it is never shared with
    ''' another instance at creation.
    ''' </summary>
    Private c_cdrEx As System.Xml.XmlDocument

    Public Event IsChanged(sender As Object, prop As String)
    Public Event ObjectCreated(sender As Object)
    Public Event ObjectSaved(sender As Object)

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
            Return c_cdrID
        End Get
    End Property

    Public Property GUID As Guid
        Get
            Return c_cdrGUID
        End Get
        Set(value As Guid)
            ' Every setter follows this pattern: assigning an equal value does nothing, and
            ' otherwise IsChanged is raised with the column name before the field is updated, so a
            ' handler reading the property still sees the old value.
            If c_cdrGUID <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cdrGUID")
                End If
                c_cdrGUID = value
            End If
        End Set
    End Property

    Public Property Created As Date
        Get
            Return c_cdrCreated
        End Get
        Set(value As Date)
            If c_cdrCreated <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cdrCreated")
                End If
                c_cdrCreated = value
            End If
        End Set
    End Property

    Public Property Author As String
        Get
            Return c_cdrAuthor
        End Get
        Set(value As String)
            ' Visual Basic string comparison treats Nothing and "" as equal, so switching between
            ' them is neither stored nor reported as a change.
            If c_cdrAuthor <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cdrAuthor")
                End If
                c_cdrAuthor = value
            End If
        End Set
    End Property

    Public Property Car As Integer
        Get
            Return c_cdrCar
        End Get
        Set(value As Integer)
            If c_cdrCar <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cdrCar")
                End If
                c_cdrCar = value
            End If
        End Set
    End Property

    Public Property Devision As Integer
        Get
            Return c_cdrDevision
        End Get
        Set(value As Integer)
            If c_cdrDevision <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cdrDevision")
                End If
                c_cdrDevision = value
            End If
        End Set
    End Property

    Public Property Type As Integer
        Get
            Return c_cdrType
        End Get
        Set(value As Integer)
            If c_cdrType <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cdrType")
                End If
                c_cdrType = value
            End If
        End Set
    End Property

    Public Property Result As Boolean
        Get
            Return c_cdrResult
        End Get
        Set(value As Boolean)
            If c_cdrResult <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cdrResult")
                End If
                c_cdrResult = value
            End If
        End Set
    End Property

    Public Property ResultDescription As String
        Get
            Return c_cdrResultDescription
        End Get
        Set(value As String)
            If c_cdrResultDescription <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cdrResultDescription")
                End If
                c_cdrResultDescription = value
            End If
        End Set
    End Property

    Public Property Fixed As Date
        Get
            Return c_cdrFixed
        End Get
        Set(value As Date)
            If c_cdrFixed <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cdrFixed")
                End If
                c_cdrFixed = value
            End If
        End Set
    End Property

    Public Property Naryad As Integer
        Get
            Return c_cdrNaryad
        End Get
        Set(value As Integer)
            If c_cdrNaryad <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cdrNaryad")
                End If
                c_cdrNaryad = value
            End If
        End Set
    End Property

    Public Property Ex As System.Xml.XmlDocument
        Get
            Return c_cdrEx
        End Get
        Set(value As System.Xml.XmlDocument)
            ' Documents are compared by their markup text rather than by reference, so a different
            ' document with identical InnerXml keeps the old instance. Edits made through SetEx
            ' change the current document in place and never mark Changed.
            If c_cdrEx.InnerXml <> value.InnerXml Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cdrEx")
                End If
                c_cdrEx = value
            End If
        End Set
    End Property
    
    Public Sub SetEx(ByVal name As String, ByVal value As String)
        ' Creates the child element under "data" on first use, then overwrites its text. For
        ' example, SetEx("x", "5") on "<data />" gives "<data><x>5</x></data>", and a second call
        ' replaces the 5. The name must be a valid XML element name for CreateElement.
        If c_cdrEx("data")(name) Is Nothing Then c_cdrEx("data").AppendChild(c_cdrEx.CreateElement(name))
        c_cdrEx("data")(name).InnerText = value
    End Sub

    ''' <summary>
    ''' Returns def only when the child element is absent, so an existing empty element yields ""
    ''' instead. The return type is undeclared, so callers receive Object.
    ''' </summary>
    Public Function GetEx(ByVal name As String, Optional def As String = "")
        If c_cdrEx("data")(name) Is Nothing Then
            Return def
        Else
            Return c_cdrEx("data")(name).InnerText
        End If
    End Function

    ''' <summary>
    ''' Writes fields directly instead of through the properties, so no IsChanged events fire while
    ''' loading. c_Loading is cleared at the end so later edits are tracked. Only cdrFixed and
    ''' cdrNaryad are checked for DBNull, and cdrEx must hold well-formed XML for LoadXml.
    ''' </summary>
    Private Sub LoadInfo(reader As SessionReader)
        c_cdrID = reader("cdrID")
        c_cdrGUID = CType(reader("cdrGUID"), Guid)
        c_cdrCreated = reader("cdrCreated")
        c_cdrAuthor = reader("cdrAuthor")
        c_cdrCar = reader("cdrCar")
        c_cdrDevision = reader("cdrDevision")
        c_cdrType = reader("cdrType")
        c_cdrResult = reader("cdrResult")
        c_cdrResultDescription = reader("cdrResultDescription")
        If Not IsDBNull(reader("cdrFixed")) Then
            c_cdrFixed = reader("cdrFixed")
        Else
            ' A missing cdrFixed becomes Date.MinValue, and SaveSQL later writes that value back
            ' as it is.
            c_cdrFixed = New Date
        End If
        If Not IsDBNull(reader("cdrNaryad")) Then
            c_cdrNaryad = reader("cdrNaryad")
        Else
            c_cdrNaryad = 0
        End If
        c_cdrEx = New System.Xml.XmlDocument
        c_cdrEx.LoadXml(reader("cdrEx"))
        c_Loading = False
    End Sub

    ''' <summary>
    ''' Expects a reader that the caller has already advanced to a row. This constructor neither
    ''' calls Read nor closes the reader.
    ''' </summary>
    Public Sub New(reader As SessionReader)
        LoadInfo(reader)
    End Sub

    Public Sub New(id As Integer, Optional connection As System.Data.SqlClient.SqlConnection = Nothing)
        ' Id 0 means an unsaved object. Ex starts as an empty "data" document and tracking is
        ' enabled at once, so setter calls after construction mark Changed.
        If id = 0 Then
            c_IsNew = True
            c_cdrEx = New System.Xml.XmlDocument
            c_cdrEx.LoadXml("<data />")
            c_Loading = False
        Else
            ' The optional connection is passed to Session as given, or Nothing when it is
            ' omitted.
            Dim reader As SessionReader = Session.ExecuteReader(String.Format("SELECT * FROM [CarDiagnostics] WHERE cdrID = {0}", id), False, connection)
            ' If no row matches, the fields keep their defaults, Ex starts as an empty "<data />"
            ' document and the object is not marked new.
            If reader.Read Then
                LoadInfo(reader)
            Else
                c_cdrEx = New System.Xml.XmlDocument
                c_cdrEx.LoadXml("<data />")
                c_Loading = False
            End If
            reader.Close()
        End If
    End Sub

    Public Sub Reload()
        ' A new object has no row to read from. If no row is found, all fields and Changed keep
        ' their current values.
        If IsNew Then Exit Sub
        Dim reader As SessionReader = Session.ExecuteReader(String.Format("SELECT * FROM [CarDiagnostics] WHERE cdrID = {0}", c_cdrID), False, Nothing)
        If reader.Read Then
            LoadInfo(reader)
            c_Changed = False
        End If
        reader.Close()
    End Sub

    ''' <summary>
    ''' SaveSQL runs before the branch, so the statement always matches the value of c_IsNew at this
    ''' moment.
    ''' </summary>
    Public Function Save(Optional ByVal connection As System.Data.SqlClient.SqlConnection = Nothing) As Boolean
        Dim SQL As String = SaveSQL()
        If c_IsNew Then
            c_cdrID = Session.ExecuteScalar(SQL, False, connection)
            ' Success is judged by Session.LastException being Nothing after the call. On failure
            ' the method returns False, leaves IsNew and Changed as they were, and raises no
            ' event.
            If Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            Else
                Return False
            End If
        Else
            Session.Execute(SQL, False, connection)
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
    ''' Lists every column except cdrID in a fixed order, and Ex is stored as its InnerXml text.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim SQL As New SQL.classSQLCollection
        With SQL
            .Add("cdrGUID", c_cdrGUID, False)
            .Add("cdrCreated", c_cdrCreated, False)
            .Add("cdrAuthor", c_cdrAuthor, False)
            .Add("cdrCar", c_cdrCar, False)
            .Add("cdrDevision", c_cdrDevision, False)
            .Add("cdrType", c_cdrType, False)
            .Add("cdrResult", c_cdrResult, False)
            .Add("cdrResultDescription", c_cdrResultDescription, False)
            .Add("cdrFixed", c_cdrFixed, False)
            .Add("cdrNaryad", c_cdrNaryad, False)
            .Add("cdrEx", c_cdrEx.InnerXml, False)
        End With
        Dim SQLText As String = ""
        ' The INSERT is followed by SELECT @@IDENTITY so that ExecuteScalar in Save returns the
        ' new key. The UPDATE targets the current c_cdrID.
        If c_IsNew Then
            SQLText = String.Format("INSERT INTO [CarDiagnostics]{0} SELECT @@IDENTITY", SQL.InsertData())
        Else
            SQLText = String.Format("UPDATE [CarDiagnostics]{0} WHERE cdrID = {1}", SQL.UpdateData(), c_cdrID)
        End If
        Return SQLText
    End Function
End Class
