' Represents one row of the [Authority] table as an editable object that tracks whether it has
' changed since loading. An instance is built from a reader already on a row, from a row id that
' it fetches itself, or from id 0 for a new record with default values. Property setters mark the
' object changed and raise IsChanged, but only once loading has finished. Save collects every
' column into a collection, inserts or updates depending on IsNew, and then raises Created or
' Saved. GetDefinition and Edit pass the record to the AuthorityType chosen by Type.
Imports soldaro.services

Public Class Authority

    ''' <summary>
    ''' Starts True so that field assignments made while loading do not count as edits. Only
    ''' LoadInfo clears it, so setters flag changes only on objects filled from a database row.
    ''' </summary>
    Private c_Loading As Boolean = True
    ''' <summary>
    ''' Set by any setter after loading and cleared only by a successful Save.
    ''' </summary>
    Private c_Changed As Boolean = False
    ''' <summary>
    ''' True only for objects built with id 0. It decides whether Save inserts or updates, and a
    ''' successful insert clears it.
    ''' </summary>
    Private c_IsNew As Boolean = False
    Private c_autID As Integer
    Private c_autContract As Integer
    Private c_autDocumentLink As Integer
    Private c_autGUID As Guid = Guid.NewGuid
    Private c_autExternalNumber As String
    Private c_autDate As Date = Today
    ''' <summary>
    ''' Defaults to two weeks after the default Date. For example, an object created on the 1st gets
    ''' a Till of the 15th.
    ''' </summary>
    Private c_autTill As Date = Today.AddDays(14)
    Private c_autContactID As Integer = 0
    Private c_autContact As String = ""
    Private c_autDolgn As String = ""
    Private c_autPhone As String = ""
    Private c_autEx As Xml.XmlDocument
    Private c_autAutoClose As Boolean = False

    ''' <summary>
    ''' The prop argument carries the column name, such as "autContract", rather than the property
    ''' name.
    ''' </summary>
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
            Return c_autID
        End Get
    End Property


    Public Property Contract As Integer
        Get
            Return c_autContract
        End Get
        Set(ByVal value As Integer)
            ' Assigning an equal value does nothing. The event is raised before the field is
            ' assigned, so a handler that reads the property still sees the old value.
            If c_autContract <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "autContract")
                End If
                c_autContract = value
            End If
        End Set
    End Property
    Public Property DocumentLink As Integer
        Get
            Return c_autDocumentLink
        End Get
        Set(ByVal value As Integer)
            If c_autDocumentLink <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "autDocumentLink")
                End If
                c_autDocumentLink = value
            End If
        End Set
    End Property
    Public Property GUID As Guid
        Get
            Return c_autGUID
        End Get
        Set(value As Guid)
            If c_autGUID <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "autGUID")
                End If
                c_autGUID = value
            End If
        End Set
    End Property
    Public Property ExternalNumber As String
        Get
            Return c_autExternalNumber
        End Get
        Set(value As String)
            If c_autExternalNumber <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "autExternalNumber")
                End If
                c_autExternalNumber = value
            End If
        End Set
    End Property
    Public Property [Date] As Date
        Get
            Return c_autDate
        End Get
        Set(ByVal value As Date)
            If c_autDate <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "autDate")
                End If
                c_autDate = value
            End If
        End Set
    End Property
    Public Property Till As Date
        Get
            Return c_autTill
        End Get
        Set(ByVal value As Date)
            If c_autTill <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "autTill")
                End If
                c_autTill = value
            End If
        End Set
    End Property
    Public Property ContactID As Integer
        Get
            Return c_autContactID
        End Get
        Set(ByVal value As Integer)
            If c_autContactID <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "autContactID")
                End If
                c_autContactID = value
            End If
        End Set
    End Property

    Public Property Contact As String
        Get
            Return c_autContact
        End Get
        Set(ByVal value As String)
            If c_autContact <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "autContact")
                End If
                c_autContact = value
            End If
        End Set
    End Property
    Public Property Dolgn As String
        Get
            Return c_autDolgn
        End Get
        Set(ByVal value As String)
            If c_autDolgn <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "autDolgn")
                End If
                c_autDolgn = value
            End If
        End Set
    End Property
    Public Property Phone As String
        Get
            Return c_autPhone
        End Get
        Set(ByVal value As String)
            If c_autPhone <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "autPhone")
                End If
                c_autPhone = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Дополнительные реквизиты
    ''' </summary>
    Public Property Ex As Xml.XmlDocument
        Get
            Return c_autEx
        End Get
        Set(ByVal value As Xml.XmlDocument)
            ' Changes are detected by comparing serialized markup. A different XmlDocument
            ' instance with identical InnerXml is ignored and leaves the old instance in place.
            If c_autEx.InnerXml <> value.InnerXml Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "autEx")
                End If
                c_autEx = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Автозакрытие
    ''' </summary>
    Public Property AutoClose As Boolean
        Get
            Return c_autAutoClose
        End Get
        Set(ByVal value As Boolean)
            If c_autAutoClose <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "autAutoClose")
                End If
                c_autAutoClose = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Has no change tracking: assigning it never sets Changed or raises IsChanged, although Save
    ''' writes it and GetDefinition depends on it.
    ''' </summary>
    Public Property Type As Int32

    ''' <summary>
    ''' Expects the reader to be positioned on a row that contains every listed column. c_Loading is
    ''' cleared only at the end, so any exception thrown earlier leaves change tracking off.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As SessionReader)
        c_autID = reader("autID")
        c_autContract = reader("autContract")
        ' A NULL link is held as 0. autContactID below is handled the same way.
        If Not IsDBNull(reader("autDocumentLink")) Then c_autDocumentLink = reader("autDocumentLink") Else c_autDocumentLink = 0
        c_autGUID = reader("autGUID")
        c_autExternalNumber = reader("autExternalNumber")
        c_autDate = reader("autDate")
        c_autTill = reader("autTill")
        c_autContact = reader("autContact")
        c_autDolgn = reader("autDolgn")
        c_autPhone = reader("autPhone")
        c_autEx = New Xml.XmlDocument
        ' The column must contain well-formed XML, otherwise LoadXml throws. A new document
        ' replaces any earlier instance rather than reusing it.
        c_autEx.LoadXml(reader("autEx"))
        c_autAutoClose = reader("autAutoClose")
        Me.Type = reader("autType")
        If Not IsDBNull(reader("autContactID")) Then c_autContactID = reader("autContactID") Else c_autContactID = 0
        c_Loading = False
    End Sub

    Public Sub New(ByVal reader As SessionReader)
        LoadInfo(reader)
    End Sub
    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        ' Id 0 means a new record, which starts with an empty "<data />" document so that Ex
        ' comparisons and Save have markup to use.
        If id = 0 Then
            c_IsNew = True
            c_autEx = New Xml.XmlDocument
            c_autEx.LoadXml("<data />")
        Else
            ' The id is an Integer concatenated into the query. If no row matches, LoadInfo does
            ' not run, so the object keeps its defaults and stays not new.
            Dim reader As SessionReader = Program.Session.ExecuteReader("SELECT * FROM [Authority] WHERE autID = " & id, False, connection)
            If reader.Read Then LoadInfo(reader)
            reader.Close()
        End If
    End Sub

    ''' <summary>
    ''' Returns True on success. Success is judged only by Session.LastException after the single
    ''' statement runs, not by any row count.
    ''' </summary>
    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim T As New services.SQL.classSQLCollection
        With T
            .Add("autContract", c_autContract, False)
            .Add("autDocumentLink", c_autDocumentLink, False)
            .Add("autGUID", c_autGUID, False)
            .Add("autExternalNumber", c_autExternalNumber, False)
            .Add("autDate", c_autDate, False)
            .Add("autTill", c_autTill, False)
            .Add("autContact", c_autContact, False)
            .Add("autDolgn", c_autDolgn, False)
            .Add("autPhone", c_autPhone, False)
            .Add("autEx", c_autEx.InnerXml, False)
            .Add("autAutoClose", c_autAutoClose, False)
            .Add("autType", Me.Type, False)
            ' The value 0 is written as Nothing, which matches LoadInfo turning a NULL
            ' autContactID into 0.
            If c_autContactID = 0 Then .Add("autContactID", Nothing, False) Else .Add("autContactID", c_autContactID, False)
        End With

        Dim SQL As String = ""
        If c_IsNew Then
            ' The trailing SELECT @@IDENTITY makes ExecuteScalar return the key generated by the
            ' insert, and that key becomes the object's ID.
            SQL = "INSERT INTO [Authority]" & T.InsertData & " SELECT @@IDENTITY"
            c_autID = Program.Session.ExecuteScalar(SQL, False, connection)
            ' Only a successful insert flips IsNew, so a failed insert can be retried with Save
            ' and will insert again.
            If Program.Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent Created(Me)
                Return True
            Else
                Return False
            End If
        Else
            ' Every tracked column is rewritten, whether or not it changed, for the row matching
            ' the current autID.
            SQL = "UPDATE [Authority]" & T.UpdateData & " WHERE autID = "
            SQL &= c_autID
            Program.Session.Execute(SQL, False, connection)
            If Program.Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent Saved(Me)
                Return True
            Else
                Return False
            End If
        End If

    End Function

    Public Function GetDefinition() As AuthorityType
        ' Types is looked up by the string form of Type, so Type 3 uses the key "3".
        Return AuthorityType.Types(CStr(Me.Type))
    End Function

    Public Function Edit() As Boolean
        ' Delegates editing to the definition for this record's Type, which receives the object
        ' itself. The Boolean result comes from that definition.
        Return GetDefinition.Edit(Me)
    End Function

End Class
