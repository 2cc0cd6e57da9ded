' Keeps one row of the [WorkReglament] table in memory, loads it by id or from an open reader,
' tracks edits and writes it back. Both constructors and Reload fill the fields through LoadInfo,
' which ends loading mode. After that, each property setter flags the object as changed and raises
' IsChanged. Save gets its statement from SaveSQL, runs it through PublicData.Session, then raises
' ObjectCreated or ObjectSaved. The Ex document holds extra values as child elements of a "data"
' root, which SetEx and GetEx read and write.
Imports soldaro.services
Imports soldaro.services.SQL
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports System.Xml
Imports soldaro.device.ServerDevices
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraBars.Navigation

Public Class WorkReglament
    ''' <summary>
    ''' c_Loading stays True until LoadInfo finishes, which keeps setters from flagging changes. An
    ''' object built with id 0 never runs LoadInfo, so edits to it neither set Changed nor raise
    ''' IsChanged.
    ''' </summary>
    Private c_Loading As Boolean = True, c_Changed As Boolean = False, c_IsNew As Boolean = False
    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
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
#Region "Объявление полей"
    Private c_wrgID As Integer
    Public ReadOnly Property ID As Integer
        Get
            Return c_wrgID
        End Get
    End Property

    ''' <summary>
    ''' Each instance starts with a fresh Guid, and LoadInfo overwrites it for stored rows.
    ''' </summary>
    Private c_wrgGUID As System.Guid = System.Guid.NewGuid
    Public Property GUID As System.Guid
        Get
            Return c_wrgGUID
        End Get
        Set(ByVal value As System.Guid)
            ' Every setter follows the same pattern. It acts only on a real difference, flags the
            ' change and raises IsChanged with the column name, then stores the value. Handlers
            ' therefore still see the old value when the event fires.
            If c_wrgGUID <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wrgGUID")
                End If
                c_wrgGUID = value
            End If
        End Set
    End Property

    Private c_wrgTitle As String = ""
    Public Property Title As String
        Get
            Return c_wrgTitle
        End Get
        Set(ByVal value As String)
            If c_wrgTitle <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wrgTitle")
                End If
                c_wrgTitle = value
            End If
        End Set
    End Property

    Private c_wrgDescription As String = ""
    Public Property Description As String
        Get
            Return c_wrgDescription
        End Get
        Set(ByVal value As String)
            If c_wrgDescription <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wrgDescription")
                End If
                c_wrgDescription = value
            End If
        End Set
    End Property

    Private c_wrgNaryadType As Integer = 0
    Public Property NaryadType As Integer
        Get
            Return c_wrgNaryadType
        End Get
        Set(ByVal value As Integer)
            If c_wrgNaryadType <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wrgNaryadType")
                End If
                c_wrgNaryadType = value
            End If
        End Set
    End Property

    Private c_wrgActive As Boolean = True
    Public Property Active As Boolean
        Get
            Return c_wrgActive
        End Get
        Set(ByVal value As Boolean)
            If c_wrgActive <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wrgActive")
                End If
                c_wrgActive = value
            End If
        End Set
    End Property

    Private c_wrgEx As XmlDocument
    Public Property Ex As XmlDocument
        Get
            Return c_wrgEx
        End Get
        Set(ByVal value As XmlDocument)
            ' Documents are compared by their InnerXml text, so a different instance with
            ' identical markup counts as no change. Both the current and the new document must be
            ' non-null here.
            If c_wrgEx.InnerXml <> value.InnerXml Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wrgEx")
                End If
                c_wrgEx = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' The named child is created under the "data" root when it is missing, then its text is set.
    ''' For example, SetEx("k","1") on "&lt;data /&gt;" gives
    ''' "&lt;data&gt;&lt;k&gt;1&lt;/k&gt;&lt;/data&gt;". This edits the document in place and does
    ''' not set Changed or raise IsChanged.
    ''' </summary>
    Public Sub SetEx(ByVal name As String, ByVal value As String)
        If c_wrgEx("data")(name) Is Nothing Then
            c_wrgEx("data").AppendChild(c_wrgEx.CreateElement(name))
        End If
        c_wrgEx("data")(name).InnerText = value
    End Sub
    ''' <summary>
    ''' With no return type declared, the result is an Object. For example, GetEx("k","0") on
    ''' "&lt;data /&gt;" returns "0" because the element is absent.
    ''' </summary>
    Public Function GetEx(ByVal name As String, Optional ByVal def As String = "")
        If c_wrgEx("data")(name) Is Nothing Then
            Return def
        Else
            Return c_wrgEx("data")(name).InnerText
        End If
    End Function

    ''' <summary>
    ''' A new record's author defaults to the session login at the moment the object is constructed.
    ''' </summary>
    Private c_wrgAuthor As String = PublicData.Session.CurrentLogin.Login
    Public Property Author As String
        Get
            Return c_wrgAuthor
        End Get
        Set(ByVal value As String)
            If c_wrgAuthor <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wrgAuthor")
                End If
                c_wrgAuthor = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The creation time defaults to the local time at construction.
    ''' </summary>
    Private c_wrgCreated As DateTime = Now
    Public Property Created As DateTime
        Get
            Return c_wrgCreated
        End Get
        Set(ByVal value As DateTime)
            If c_wrgCreated <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wrgCreated")
                End If
                c_wrgCreated = value
            End If
        End Set
    End Property

#End Region
#Region "Создание объекта, загрузка, сохранение"
    ''' <summary>
    ''' Columns are read by name straight into the backing fields, which bypasses the setters'
    ''' change events. wrgEx must hold well-formed XML, or LoadXml throws. Loading mode is switched
    ''' off only after every field is filled.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As SessionReader)
        c_wrgID = reader.Item("wrgID")
        c_wrgGUID = reader.Item("wrgGUID")
        c_wrgTitle = reader.Item("wrgTitle")
        c_wrgDescription = reader.Item("wrgDescription")
        c_wrgNaryadType = reader.Item("wrgNaryadType")
        c_wrgActive = reader.Item("wrgActive")
        c_wrgEx = New XmlDocument
        c_wrgEx.LoadXml(reader.Item("wrgEx"))
        c_wrgAuthor = reader.Item("wrgAuthor")
        c_wrgCreated = reader.Item("wrgCreated")
        c_Loading = False
    End Sub

    Sub New(ByVal reader As SessionReader)
        LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' An id of 0 means a new record, which gets an empty "&lt;data /&gt;" document. Otherwise the
    ''' row is fetched on the given connection. If no row matches, the defaults stay, Ex stays unset
    ''' and loading mode stays on.
    ''' </summary>
    Sub New(ByVal id As Integer, Optional ByVal connection As SqlConnection = Nothing)
        If id = 0 Then
            c_IsNew = True
            c_wrgEx = New Xml.XmlDocument
            c_wrgEx.LoadXml("<data />")
        Else
            Dim reader As SessionReader = PublicData.Session.ExecuteReader(String.Format("SELECT * FROM [WorkReglament] WHERE wrgID = {0}", id), , connection)
            If reader.Read Then LoadInfo(reader)
            reader.Close()
        End If
    End Sub
    ''' <summary>
    ''' Unsaved new objects are skipped. Stored ones are re-read by ID on the session's default
    ''' connection, overwriting all fields, but the Changed flag is left as it was.
    ''' </summary>
    Public Sub Reload()
        If IsNew Then Exit Sub
        Dim reader As SessionReader = PublicData.Session.ExecuteReader(String.Format("SELECT * FROM [WorkReglament] WHERE wrgID = {0}", c_wrgID))
        If reader.Read Then LoadInfo(reader)
        reader.Close()
    End Sub
    Public Event ObjectCreated(ByVal sender As Object)
    Public Event ObjectSaved(ByVal sender As Object)

    ''' <summary>
    ''' Success is judged only by PublicData.Session.LastException being Nothing after the call.
    ''' Changed is cleared and the event raised only on success.
    ''' </summary>
    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim sql As String = SaveSQL()
        If c_IsNew Then
            ' For a new record the scalar result is the identity returned by the trailing SELECT
            ' @@IDENTITY, which becomes the object's ID.
            c_wrgID = PublicData.Session.ExecuteScalar(sql, , connection)
            If PublicData.Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            Else
                Return False
            End If
        Else
            PublicData.Session.Execute(sql, , connection)
            If PublicData.Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent ObjectSaved(Me)
                Return True
            Else
                Return False
            End If
        End If
    End Function

#End Region
    ''' <summary>
    ''' Every column except wrgID is collected, and Ex is written as its XML text. The key comes
    ''' from the database on insert and fixes the WHERE clause on update.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim fields As New classSQLCollection
        With fields
            .Add("wrgGUID", c_wrgGUID)
            .Add("wrgTitle", c_wrgTitle)
            .Add("wrgDescription", c_wrgDescription)
            .Add("wrgNaryadType", c_wrgNaryadType)
            .Add("wrgActive", c_wrgActive)
            .Add("wrgEx", c_wrgEx.InnerXml)
            .Add("wrgAuthor", c_wrgAuthor)
            .Add("wrgCreated", c_wrgCreated)
        End With
        Dim sql As String = ""
        If c_IsNew Then
            sql = String.Format("INSERT INTO [WorkReglament]{0} SELECT @@IDENTITY", fields.InsertData)
        Else
            sql = String.Format("UPDATE [WorkReglament]{0} WHERE wrgID = {1}", fields.UpdateData, c_wrgID)
        End If
        Return sql
    End Function
    ''' <summary>
    ''' A new frmReglament is created and given this instance through Open.
    ''' </summary>
    Public Sub Edit()
        Dim frm As New frmReglament
        frm.Open(Me)
    End Sub
End Class
