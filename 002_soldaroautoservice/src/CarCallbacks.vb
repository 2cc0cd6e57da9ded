' Holds one row of the CarCallbacks table, loaded from an already positioned reader or by ID,
' edited through property setters and written back by Save. Every setter ignores an equal value
' and, once loading is over, sets Changed and raises IsChanged before storing the new value.
' c_Loading starts True and is cleared only after loading ends, so values assigned while reading
' never count as edits. Save takes its statement from SaveSQL, which chooses INSERT or UPDATE from
' c_IsNew. Activation bypasses Save and updates the row directly, while extra named values live as
' child elements of a "data" root in the Ex XML document.
Imports soldaro.services
Imports soldaro.services.SQL

Public Class CarCallbacks
    ''' <summary>
    ''' c_Loading stays True until LoadInfo or the constructor's empty-record branch clears it;
    ''' c_IsNew makes SaveSQL build an INSERT and Save read back the new ID.
    ''' </summary>
    Private c_Loading As Boolean = True, c_Changed As Boolean = False, c_IsNew As Boolean = False

    ''' <summary>
    ''' prop carries the column name, such as "ccbTitle", not the property name, and a handler that
    ''' reads the property still sees the old value.
    ''' </summary>
    Public Event IsChanged(sender As Object, [prop] As String)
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

    Private c_ccbID As Integer
    Public ReadOnly Property ID As Integer
        Get
            Return c_ccbID
        End Get
    End Property

    ''' <summary>
    ''' A fresh GUID is only kept by new records; LoadInfo replaces it with the stored one.
    ''' </summary>
    Private c_ccbGUID As Guid = Guid.NewGuid
    Public Property GUID As Guid
        Get
            Return c_ccbGUID
        End Get
        Set(value As Guid)
            ' Assigning the current value returns here, so Changed stays False and no event fires.
            If c_ccbGUID = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "ccbGUID")
            End If
            c_ccbGUID = value
        End Set
    End Property

    Private c_ccbTitle As String = ""
    Public Property Title() As String
        Get
            Return c_ccbTitle
        End Get
        Set(ByVal value As String)
            If c_ccbTitle = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "ccbTitle")
            End If
            c_ccbTitle = value
        End Set
    End Property

    Private c_ccbDocNumber As String = ""
    Public Property DocNumber() As String
        Get
            Return c_ccbDocNumber
        End Get
        Set(ByVal value As String)
            If c_ccbDocNumber = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "ccbDocNumber")
            End If
            c_ccbDocNumber = value
        End Set
    End Property

    ''' <summary>
    ''' A new record's DocDate defaults to the moment the object was built.
    ''' </summary>
    Private c_ccbDocDate As DateTime = Now
    Public Property DocDate As DateTime
        Get
            Return c_ccbDocDate
        End Get
        Set(value As DateTime)
            If c_ccbDocDate = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "ccbDocDate")
            End If
            c_ccbDocDate = value
        End Set
    End Property

    Private c_ccbDescription As String = ""
    Public Property Description() As String
        Get
            Return c_ccbDescription
        End Get
        Set(ByVal value As String)
            If c_ccbDescription = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "ccbDescription")
            End If
            c_ccbDescription = value
        End Set
    End Property

    Private c_ccbComment As String = ""
    Public Property Comment() As String
        Get
            Return c_ccbComment
        End Get
        Set(ByVal value As String)
            If c_ccbComment = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "ccbComment")
            End If
            c_ccbComment = value
        End Set
    End Property

    Private c_ccbNotifyDesc As String = ""
    Public Property NotifyDescription() As String
        Get
            Return c_ccbNotifyDesc
        End Get
        Set(ByVal value As String)
            If c_ccbNotifyDesc = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "ccbNotifyDesc")
            End If
            c_ccbNotifyDesc = value
        End Set
    End Property

    Private c_ccbPriority As Integer = 0
    Public Property Priority As Integer
        Get
            Return c_ccbPriority
        End Get
        Set(value As Integer)
            If c_ccbPriority = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "ccbPriority")
            End If
            c_ccbPriority = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing for a Date is its default value, so IsActive is False until a non-null ccbActive is
    ''' loaded or Activate succeeds.
    ''' </summary>
    Private c_ccbActive As Date = Nothing
    Public ReadOnly Property IsActive As Boolean
        Get
            Return c_ccbActive <> Nothing
        End Get
    End Property

    Public ReadOnly Property Active As Date
        Get
            Return c_ccbActive
        End Get
    End Property

    Public Function Activate() As Boolean
        ' The row gets the server's time and login, but the local field gets the client's Now, so
        ' Active may differ slightly from the stored value until Reload. Success is judged only by
        ' Session.LastException being Nothing afterwards, and Changed is left untouched.
        Session.Execute($"update [dbo].[CarCallbacks] set ccbActive = getdate(), ccbActivator = suser_sname() where ccbID = {c_ccbID}", False, Nothing)
        If Session.LastException Is Nothing Then
            c_ccbActive = Now
            Return True
        Else
            Return False
        End If
    End Function

    Public Function UnActivate() As Boolean
        ' Clears both columns in the database and, only on success, resets the local date so
        ' IsActive turns False.
        Session.Execute($"update [dbo].[CarCallbacks] set ccbActive = null, ccbActivator = null where ccbID = {c_ccbID}", False, Nothing)
        If Session.LastException Is Nothing Then
            c_ccbActive = Nothing
            Return True
        Else
            Return False
        End If
    End Function

    Private c_ccbEx As Xml.XmlDocument
    Public Property Ex() As Xml.XmlDocument
        Get
            Return c_ccbEx
        End Get
        Set(ByVal value As Xml.XmlDocument)
            ' Documents are compared by their markup, so a new instance holding the same XML
            ' counts as unchanged.
            If c_ccbEx.InnerXml = value.InnerXml Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "ccbEx")
            End If
            c_ccbEx = value
        End Set
    End Property

    ''' <summary>
    ''' The document must have a root named "data"; the first call for a name appends that child,
    ''' later calls overwrite its text. The edit happens in place without the Ex setter, so Changed
    ''' is not set, but the next Save writes the whole document.
    ''' </summary>
    Public Sub SetEx(name As String, value As String)
        If c_ccbEx("data")(name) Is Nothing Then
            c_ccbEx("data").AppendChild(c_ccbEx.CreateElement(name))
        End If
        c_ccbEx("data")(name).InnerText = value
    End Sub

    ''' <summary>
    ''' For example, GetEx("phone", "-") returns "-" when no "phone" element exists under "data".
    ''' </summary>
    Public Function GetEx(name As String, Optional def As String = "")
        If c_ccbEx("data")(name) Is Nothing Then
            Return def
        Else
            Return c_ccbEx("data")(name).InnerText
        End If
    End Function

    ''' <summary>
    ''' Fields are assigned directly rather than through the setters, so loading raises no IsChanged
    ''' events; ccbEx must hold well-formed XML for LoadXml.
    ''' </summary>
    Private Sub LoadInfo(reader As SessionReader)
        c_ccbID = reader.item("ccbID")
        c_ccbGUID = reader.item("ccbGUID")
        c_ccbTitle = reader.item("ccbTitle")
        c_ccbDocNumber = reader.item("ccbDocNumber")
        c_ccbDocDate = reader.item("ccbDocDate")
        c_ccbDescription = reader.item("ccbDescription")
        c_ccbComment = reader.item("ccbComment")
        c_ccbNotifyDesc = reader.item("ccbNotifyDesc")
        c_ccbPriority = reader.item("ccbPriority")
        c_ccbEx = New Xml.XmlDocument
        c_ccbEx.LoadXml(reader.item("ccbEx"))
        If Not IsDBNull(reader.item("ccbActive")) Then
            c_ccbActive = reader.item("ccbActive")
        Else
            c_ccbActive = Nothing
        End If

        ' Cleared last, so every assignment above is treated as loading rather than editing.
        c_Loading = False
    End Sub

    ''' <summary>
    ''' The caller must already have called Read on the reader and remains responsible for closing
    ''' it.
    ''' </summary>
    Public Sub New(reader As SessionReader)
        LoadInfo(reader)
    End Sub

    Public Sub New(id As Integer, Optional connection As SqlClient.SqlConnection = Nothing)
        ' An ID of 0 creates an unsaved record whose Ex starts as "<data />", so GetEx and SetEx
        ' work before the first Save.
        If id = 0 Then
            c_IsNew = True
            c_ccbEx = New Xml.XmlDocument
            c_ccbEx.LoadXml("<data />")
            c_Loading = False
        Else
            Dim reader As SessionReader =
                Session.ExecuteReader($"SELECT * FROM [CarCallbacks] WHERE ccbID = {id}", False, connection)
            Try
                ' If no row matches, the fields keep their defaults and Ex starts as an empty "<data />" document.
                If reader.Read Then
                    LoadInfo(reader)
                Else
                    c_ccbEx = New Xml.XmlDocument
                    c_ccbEx.LoadXml("<data />")
                    c_Loading = False
                End If
            Finally
                ' Closing in Finally releases the reader even if LoadInfo throws.
                reader.Close()
            End Try
        End If
    End Sub

    Public Sub Reload()
        ' A record not yet inserted has no row to read back.
        If IsNew Then Return
        Dim reader As SessionReader =
                Session.ExecuteReader($"SELECT * FROM [CarCallbacks] WHERE ccbID = {c_ccbID}", False, Nothing)
        ' If the row is gone, every field and the Changed flag keep their current values.
        If reader.Read Then
            LoadInfo(reader)
            c_Changed = False
        End If
        reader.Close()
    End Sub

    Public Function Save(Optional connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim sql As String = SaveSQL()

        If c_IsNew Then
            ' The ID comes from the SELECT @@IDENTITY that SaveSQL appends to the INSERT; it is
            ' assigned before the error check.
            c_ccbID = Session.ExecuteScalar(sql, False, connection)
            If Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            Else
                Return False
            End If
        Else
            Session.Execute(sql, False, connection)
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
    ''' Only these nine columns are written; ccbID and ccbActive are left out, so activation changes
    ''' only through Activate and UnActivate.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim s As New classSQLCollection
        With s
            .Add("ccbGUID", c_ccbGUID, False)
            .Add("ccbTitle", c_ccbTitle, False)
            .Add("ccbDocNumber", c_ccbDocNumber, False)
            .Add("ccbDocDate", c_ccbDocDate, False)
            .Add("ccbDescription", c_ccbDescription, False)
            .Add("ccbComment", c_ccbComment, False)
            .Add("ccbNotifyDesc", c_ccbNotifyDesc, False)
            .Add("ccbPriority", c_ccbPriority, False)
            .Add("ccbEx", c_ccbEx.InnerXml, False)
        End With
        Dim sql As String = ""
        If c_IsNew Then
            sql = $"INSERT INTO [CarCallbacks]{s.InsertData} SELECT @@IDENTITY"
        Else
            ' The UPDATE targets the row by the ID obtained when loading or inserting.
            sql = $"UPDATE [CarCallbacks]{s.UpdateData} WHERE ccbID = {c_ccbID}"
        End If

        Return sql
    End Function

    Public Sub Open()
        Dim win As New frmCarCallback
        win.Open(Me)
    End Sub

    Public Shared Sub Prepare()
        Session.Execute("exec dbo.callbacks_MakeLinks", False, Nothing)
    End Sub

    ''' <summary>
    ''' Priority stores a plain Integer whose default 0 matches LOW here.
    ''' </summary>
    Public Enum ePriority
        LOW = 0
        NORMAL = 1
        HIGHT = 2
    End Enum
    ''' <summary>Values of ccbeNotifyType.</summary>
    Public Enum eNotifyType
        [CALL] = 0
        SMS = 1
        POST = 2
    End Enum
    ''' <summary>Values of ccbeCloseType.</summary>
    Public Enum eCloseType
        UNFOUNDED = 0
        FIXED = 1
        FIXED_OTHER = 2
    End Enum
End Class
