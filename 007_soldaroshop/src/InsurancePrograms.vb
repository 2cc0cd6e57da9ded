''' <summary>
''' Holds one row of the InsurancePrograms table as an editable object. It is filled either from an
''' open SessionReader or by querying by insID, and written back through Save, which runs the INSERT
''' or UPDATE built by SaveSQL on Session. Each property setter stores a value only when it differs
''' from the current one. Once loading has finished, a setter also sets Changed and raises IsChanged
''' with the column name. Extra attributes live in an XML document under a "data" root, which SetEx
''' and GetEx access by element name and which is persisted as the insEx column. ObjectCreated or
''' ObjectSaved fires after a successful save.
''' </summary>
Public Class InsurancePrograms

    ''' <summary>
    ''' Suppresses change tracking while fields are filled. Only LoadInfo clears it, so an object
    ''' created with id 0 keeps it set, and its setters change values without marking Changed or
    ''' raising IsChanged.
    ''' </summary>
    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    ''' <summary>
    ''' Makes SaveSQL build an INSERT instead of an UPDATE. It is set only by the id 0 constructor
    ''' and cleared after the first successful Save.
    ''' </summary>
    Private c_IsNew As Boolean = False

    ' Поля объекта

    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event ObjectCreated(ByVal sender As Object)
    Public Event ObjectSaved(ByVal sender As Object)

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

    Private c_insID As Integer
    Public ReadOnly Property ID As Integer
        Get

            Return c_insID

        End Get
    End Property

    ''' <summary>
    ''' A new object gets a fresh GUID, which LoadInfo overwrites with the stored one.
    ''' </summary>
    Private c_insGUID As Guid = Guid.NewGuid
    Public Property GUID As Guid
        Get

            Return c_insGUID

        End Get
        Set(value As Guid)

            If c_insGUID <> value Then

                If Not c_Loading Then

                    c_Changed = True
                    RaiseEvent IsChanged(Me, "insGUID")

                End If

                c_insGUID = value

            End If

        End Set
    End Property

    Private c_insContract As Integer
    Public Property Contract As Integer
        Get

            Return c_insContract

        End Get
        Set(value As Integer)

            If c_insContract <> value Then

                If Not c_Loading Then

                    c_Changed = True
                    RaiseEvent IsChanged(Me, "insContract")

                End If

                c_insContract = value

            End If

        End Set
    End Property

    Private c_insTitle As String = ""
    Public Property Title As String
        Get

            Return c_insTitle

        End Get
        Set(value As String)

            If c_insTitle <> value Then

                If Not c_Loading Then

                    c_Changed = True
                    RaiseEvent IsChanged(Me, "insTitle")

                End If

                c_insTitle = value

            End If

        End Set
    End Property

    Private c_insBegin As DateTime = Today
    Public Property Begin As DateTime
        Get

            Return c_insBegin

        End Get
        Set(value As DateTime)

            If c_insBegin <> value Then

                If Not c_Loading Then

                    c_Changed = True
                    RaiseEvent IsChanged(Me, "insBegin")

                End If

                c_insBegin = value

            End If

        End Set
    End Property

    ''' <summary>
    ''' Stays at the default DateTime when the row's insTill is NULL or the object is new, and
    ''' SaveSQL writes it as it stands.
    ''' </summary>
    Private c_insTill As DateTime
    Public Property Till As DateTime
        Get

            Return c_insTill

        End Get
        Set(value As DateTime)

            If c_insTill <> value Then

                If Not c_Loading Then

                    c_Changed = True
                    RaiseEvent IsChanged(Me, "insTill")

                End If

                c_insTill = value

            End If

        End Set
    End Property

    Private c_insType As Integer = 0
    Public Property Type As Integer
        Get

            Return c_insType

        End Get
        Set(value As Integer)

            If c_insType <> value Then

                If Not c_Loading Then

                    c_Changed = True
                    RaiseEvent IsChanged(Me, "insType")

                End If

                c_insType = value

            End If

        End Set
    End Property

    Private c_insEx As Xml.XmlDocument
    Public Property Ex As Xml.XmlDocument
        Get

            Return c_insEx

        End Get
        Set(value As Xml.XmlDocument)

            ' Compares serialized XML instead of references, so assigning another document with
            ' identical content is ignored.
            If c_insEx.InnerXml <> value.InnerXml Then

                If Not c_Loading Then

                    c_Changed = True
                    RaiseEvent IsChanged(Me, "insEx")

                End If

                c_insEx = value

            End If

        End Set
    End Property

    ''' <summary>
    ''' Creates the named child under the data root on first use, then replaces its text. It writes
    ''' straight into the document without touching Changed or raising IsChanged.
    ''' </summary>
    Public Sub SetEx(ByVal name As String, ByVal value As String)

        If c_insEx.Item("data").Item(name) Is Nothing Then c_insEx.Item("data").AppendChild(c_insEx.CreateElement(name))
        c_insEx.Item("data").Item(name).InnerText = value

    End Sub

    ''' <summary>
    ''' Returns def only when the element is absent, so an element that exists but is empty yields
    ''' "" instead of def.
    ''' </summary>
    Public Function GetEx(ByVal name As String, Optional ByVal def As String = "") As Object

        If c_insEx.Item("data").Item(name) Is Nothing Then Return def Else Return c_insEx.Item("data").Item(name).InnerText

    End Function

    ''' <summary>
    ''' Copies each column straight into the backing fields, bypassing the setters so no change
    ''' events fire, and only afterwards enables change tracking.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As services.SessionReader)

        c_insID = reader.Item("insID")
        c_insGUID = reader.Item("insGUID")
        c_insContract = reader.Item("insContract")
        c_insTitle = reader.Item("insTitle")
        c_insBegin = reader.Item("insBegin")
        ' When insTill is NULL, the field keeps whatever value it already had.
        If Not IsDBNull(reader.Item("insTill")) Then c_insTill = reader.Item("insTill")
        c_insType = reader.Item("insType")
        ' Each load parses insEx into a new XmlDocument, so SetEx and GetEx work on the stored
        ' XML.
        c_insEx = New Xml.XmlDocument : c_insEx.LoadXml(reader.Item("insEx"))

        c_Loading = False

    End Sub

    Public Sub New(ByVal reader As services.SessionReader)

        LoadInfo(reader)

    End Sub

    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlClient.SqlConnection = Nothing)

        ' id 0 means an unsaved program; its extra data starts as an empty data root, so SetEx can
        ' append to it.
        If id = 0 Then

            c_IsNew = True

            c_insEx = New Xml.XmlDocument
            c_insEx.LoadXml("<data />")

        Else

            Dim reader As services.SessionReader = Session.ExecuteReader("SELECT * FROM [InsurancePrograms] WHERE insID = " & id, , connection)

            ' When no row matches, no fields are loaded.
            If reader.Read Then LoadInfo(reader)

            reader.Close()

        End If

    End Sub

    ''' <summary>
    ''' Re-reads the row by the current insID, overwriting unsaved edits. A new object has no row
    ''' yet, so it returns at once.
    ''' </summary>
    Public Sub Reload()

        If IsNew Then Exit Sub

        Dim reader As services.SessionReader = Session.ExecuteReader("SELECT * FROM [InsurancePrograms] WHERE insID = " & c_insID)

        If reader.Read Then LoadInfo(reader)

        reader.Close()

    End Sub


    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean

        Dim query As String = SaveSQL()

        If c_IsNew Then

            ' The INSERT ends with SELECT @@IDENTITY, so the scalar result becomes the new insID.
            c_insID = Session.ExecuteScalar(query, , connection)

            ' Failure is detected through Session.LastException rather than a thrown exception.
            ' IsNew and Changed are left as they were, so Save can be called again.
            If Not Session.LastException Is Nothing Then Return False

            c_IsNew = False
            c_Changed = False

            RaiseEvent ObjectCreated(Me)
            Return True

        Else

            Session.Execute(query, , connection)

            If Not Session.LastException Is Nothing Then Return False

            c_Changed = False

            RaiseEvent ObjectSaved(Me)

            Return True

        End If

    End Function

    ''' <summary>
    ''' Builds the statement without running it. Every column except insID goes into the collection,
    ''' whose InsertData or UpdateData supplies the column and value part; UPDATE targets the row by
    ''' c_insID.
    ''' </summary>
    Public Function SaveSQL() As String

        Dim sql As New services.SQL.classSQLCollection

        With sql

            .Add("insGUID", c_insGUID)
            .Add("insContract", c_insContract)
            .Add("insTitle", c_insTitle)
            .Add("insBegin", c_insBegin)
            .Add("insTill", c_insTill)
            .Add("insType", c_insType)
            .Add("insEx", c_insEx.InnerXml)

        End With

        Dim query As String = ""

        If c_IsNew Then

            query = "INSERT INTO [InsurancePrograms]" & sql.InsertData & " SELECT @@IDENTITY"

        Else

            query = "UPDATE [InsurancePrograms]" & sql.UpdateData & " WHERE insID = " & c_insID

        End If

        Return query

    End Function

    ''' <summary>
    ''' Fixed display names in a fixed order, with a new array built on each read.
    ''' </summary>
    Public Shared ReadOnly Property InsuranceModes As String()
        Get

            Return {"ОСАГО", "ДОСАГО", "КАСКО", "Жизнь", "Защита в пути", "Прочее"}

        End Get
    End Property

End Class
