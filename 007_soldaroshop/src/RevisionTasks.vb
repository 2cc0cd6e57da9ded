' Keeps one row of the [RevisionTasks] table, linked to a revision through its retRevision ID. It
' follows the same cycle as the revision record: blank for id 0 or read by ID into LoadInfo,
' change tracking in the setters after a load, and INSERT or UPDATE from SaveSQL in Save. A task
' number left at 0 is sent in the saved statement as a call to dbo.revision_taskid on the revision
' ID rather than as a value.
Imports soldaro.services
Imports soldaro.services.SQL
Imports System.Data.SqlClient

Public Class RevisionTasks

    ''' <summary>
    ''' Only LoadInfo sets this to False. On a task built with id 0, setters store values without
    ''' setting Changed or raising IsChanged.
    ''' </summary>
    Dim c_Loading As Boolean = True
    Dim c_Changed As Boolean = False
    Dim c_IsNew As Boolean = False

    Dim c_retID As Integer
    Dim c_retGUID As Guid = Guid.NewGuid()
    Dim c_retRevision As Integer = 0
    ''' <summary>
    ''' 0 means no number has been given. SaveSQL then sends the dbo.revision_taskid call instead of
    ''' a value.
    ''' </summary>
    Dim c_retNumber As Integer = 0
    Dim c_retManager As String = ""
    Dim c_retCreated As Date = Now
    ''' <summary>
    ''' DateTime.MinValue (Nothing) marks a task as not yet applied. SaveSQL writes Nothing for the
    ''' column in that case.
    ''' </summary>
    Dim c_retApplyed As Date = Nothing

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
            Return c_retID
        End Get
    End Property

    Public Property GUID() As Guid
        Get
            Return c_retGUID
        End Get
        Set(ByVal value As Guid)
            ' An equal value returns at once with no event. During loading, the value is stored
            ' silently.
            If c_retGUID = value Then Exit Property
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "retGUID")
            End If
            c_retGUID = value
        End Set
    End Property

    Public Property Revision() As Integer
        Get
            Return c_retRevision
        End Get
        Set(ByVal value As Integer)
            If c_retRevision = value Then Exit Property
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "retRevision")
            End If
            c_retRevision = value
        End Set
    End Property

    Public Property Number() As Integer
        Get
            Return c_retNumber
        End Get
        Set(ByVal value As Integer)
            If c_retNumber = value Then Exit Property
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "retNumber")
            End If
            c_retNumber = value
        End Set
    End Property

    Public Property Manager() As String
        Get
            Return c_retManager
        End Get
        Set(ByVal value As String)
            If c_retManager = value Then Exit Property
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "retManager")
            End If
            c_retManager = value
        End Set
    End Property

    Public Property Created() As Date
        Get
            Return c_retCreated
        End Get
        Set(ByVal value As Date)
            If c_retCreated = value Then Exit Property
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "retCreated")
            End If
            c_retCreated = value
        End Set
    End Property

    Public Property Applyed() As Date
        Get
            Return c_retApplyed
        End Get
        Set(ByVal value As Date)
            If c_retApplyed = value Then Exit Property
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "retApplyed")
            End If
            c_retApplyed = value
        End Set
    End Property

    Private Sub LoadInfo(ByVal reader As SessionReader)

        c_retID = reader.Item("retID")
        c_retGUID = reader.Item("retGUID")
        c_retRevision = reader.Item("retRevision")
        c_retNumber = reader.Item("retNumber")
        c_retManager = reader.Item("retManager")
        c_retCreated = reader.Item("retCreated")
        ' A NULL column resets the field to Nothing, so no value from before this load is kept.
        If Not IsDBNull(reader.Item("retApplyed")) Then c_retApplyed = CType(reader.Item("retApplyed"), Date) Else c_retApplyed = Nothing

        c_Loading = False
    End Sub


    Public Sub New(ByVal reader As SessionReader)
        LoadInfo(reader)
    End Sub


    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlConnection = Nothing)

        ' An id of 0 makes an unsaved task with default fields. Any other id reads that row on the
        ' optional connection. If no row is found, the defaults stay and IsNew is False.
        If id = 0 Then
            c_IsNew = True
        Else
            Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [RevisionTasks] WHERE retID = " & id, False, connection)
            If reader.Read Then LoadInfo(reader)
            reader.Close()
        End If
    End Sub

    ''' <summary>
    ''' Skips unsaved tasks. Otherwise it rereads the row by c_retID.
    ''' </summary>
    Public Sub Reload()
        If IsNew Then Exit Sub
        Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [RevisionTasks] WHERE retID = " & c_retID, False, Nothing)
        If reader.Read Then LoadInfo(reader)
        reader.Close()
    End Sub


    ''' <summary>
    ''' The outcome depends only on Session.LastException after the call. A failed save returns
    ''' False and leaves IsNew, Changed and the events untouched.
    ''' </summary>
    Public Function Save(Optional ByVal connection As SqlConnection = Nothing) As Boolean
        Dim SQL As String = SaveSQL()
        If c_IsNew Then
            ' The identity selected at the end of the insert statement becomes the task's ID.
            c_retID = Session.ExecuteScalar(SQL, False, connection)
            If Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Save = True
            Else
                Save = False
            End If
        Else
            Session.Execute(SQL, False, connection)
            If Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent ObjectSaved(Me)
                Save = True
            Else
                Save = False
            End If
        End If
    End Function

    ''' <summary>
    ''' retID and retCreated are not in the list, so Save never writes the Created value.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim F As New classSQLCollection
        With F
            .Add("retGUID", c_retGUID, False)
            .Add("retRevision", c_retRevision, False)
            ' For example, Revision 12 with Number 0 adds the text dbo.revision_taskid(12) with
            ' the flag True, where every other column uses False. Save does not read the number
            ' back, so Number stays 0 in memory until Reload.
            If c_retNumber = 0 Then
                .Add("retNumber", "dbo.revision_taskid(" & c_retRevision & ")", True)
            Else
                .Add("retNumber", c_retNumber, False)
            End If
            .Add("retManager", c_retManager, False)
            If c_retApplyed <> Nothing Then
                .Add("retApplyed", c_retApplyed, False)
            Else
                .Add("retApplyed", Nothing, False)
            End If

        End With

        SaveSQL = ""
        If c_IsNew Then
            ' Inserting and selecting the identity in one statement lets Save take the new key
            ' from ExecuteScalar.
            SaveSQL = "INSERT INTO [RevisionTasks]" & F.InsertData() & " SELECT @@IDENTITY"
        Else
            SaveSQL = "UPDATE [RevisionTasks]" & F.UpdateData() & " WHERE retID = " & c_retID
        End If
    End Function

End Class
