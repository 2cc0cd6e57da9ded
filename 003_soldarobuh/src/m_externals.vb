' Defines the abstract base for kinds of external documents, which are found as plugins and cached
' on first use, and the shared flow that marks a document as accepted or unaccepted. Accept and
' UnAccept each raise a "before" event that can cancel the operation. They then raise an accept
' event whose handlers add SQL statements to the args' collection. The method appends its own
' update of the applied time and user columns and passes the whole collection to
' Database.Session.ExecuteCollection. Failures come back as exceptions inside an AcceptResult
' instead of being thrown. GetVisibleTypes builds a comma-separated ID list from the same plugin
' collection, filtered by user rights.
Imports soldaro.services

Public MustInherit Class ExternalDocumentType

    Public MustOverride ReadOnly Property ID As Integer

    Public MustOverride ReadOnly Property Name As String

    Public MustOverride Function EditInternal(ByVal ed As ExternalDocuments) As Boolean

    Public Overrides Function ToString() As String
        Return Name
    End Function

    ''' <summary>
    ''' Forwards to the subclass's EditInternal and returns its result.
    ''' </summary>
    Public Function Edit(ByVal ed As ExternalDocuments) As Boolean
        Return EditInternal(ed)
    End Function

    Public Shared Function GetVisibleTypes() As String
        Dim ret As String = ""
        ' A type is included unless its right "buh_ext_<ID>" is exactly "no"; for example, visible
        ' IDs 3 and 7 give "3,7".
        For Each et As ExternalDocumentType In ExternalTypes
            If pos.Rights.GetRight("buh_ext_" & et.ID) <> "no" Then
                ret = ret & If(ret = "", "", ",") & et.ID
            End If
        Next
        ' Callers never get an empty string: with no visible types they receive the text NULL.
        If ret = "" Then ret = "NULL"
        Return ret
    End Function

    ''' <summary>
    ''' By default no duplicate check is made on document numbers; subclasses can override this to
    ''' check per date or per year.
    ''' </summary>
    Public Overridable ReadOnly Property CheckNumberDublicates As CheckDublicatesMode
        Get
            Return CheckDublicatesMode.cdNone
        End Get
    End Property

    Public Enum CheckDublicatesMode
        cdNone = 0
        cdPerDate = 1
        cdPerYear = 2
    End Enum

    Public Overridable ReadOnly Property Icon As Drawing.Image
        Get
            Return Nothing
        End Get
    End Property

    Public Overridable ReadOnly Property Hint As String
        Get
            Return ""
        End Get
    End Property

    Public Overridable ReadOnly Property Priority As Integer
        Get
            Return 1000
        End Get
    End Property

    Public Overridable ReadOnly Property QuickAccess As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' isOK becomes true only after the SQL batch runs; otherwise exceptions holds the reasons.
    ''' </summary>
    Public Class AcceptResult
        'true если проведение удалось
        Public isOK As Boolean = False

        'если проведение не удалось - эксепшн или сообщение
        Public exceptions As New Generic.List(Of Exception)
    End Class

    Public Function Accept(ByVal doc As ExternalDocuments) As AcceptResult
        'проводимые
        Dim ret As New AcceptResult

        '1. Сообщение о проведении
        Dim eb As New GlobalEvents.ExternalBeforeArgs With {.doc = doc}
        Try
            GlobalEvents.OnExternalBeforeComplete(eb)
        Catch ex As Exception
            ret.exceptions.Add(ex)
            Return ret
        End Try
        ' On cancel, the handlers' own exception list replaces the result's list and isOK stays
        ' False.
        If eb.cancel = True Then
            ret.exceptions = eb.exceptions
            Return ret
        End If

        '2. Проведение
        Dim ea As New GlobalEvents.ExternalAcceptArgs With {.doc = doc}
        ' Handlers of this event add their statements to ea.sqls, so they run before the update
        ' appended below.
        Try
            GlobalEvents.OnExternalCompleteAccept(ea)
        Catch ex As Exception
            ret.exceptions.Add(ex)
            Return ret
        End Try
        '2.1 Обновляем SQL-строку
        With ea.sqls
            Dim s As New SQL.classSQLCollection
            With s
                ' The values are SQL expressions, so the database server records its own time and
                ' login name.
                .Add("indApplyed", "getdate()", True)
                .Add("indApplyer", "suser_sname()", True)
            End With
            '2.2 Проведение
            .Add("update [dbo].[ExternalDocuments] " & s.UpdateData() & " where [indID] = " & doc.ID)
            ' If the batch fails, the session's last exception is reported and isOK stays False.
            If Database.Session.ExecuteCollection(ea.sqls, False) Then
                ret.isOK = True
            Else
                ret.exceptions.Add(Database.Session.LastException)
            End If
        End With
        Return ret
    End Function

    ''' <summary>
    ''' Mirrors Accept, but uses the unaccept events and sets both applied columns back to NULL.
    ''' </summary>
    Public Function UnAccept(ByVal doc As ExternalDocuments) As AcceptResult
        'проводимые
        Dim ret As New AcceptResult

        '1. Сообщение о распроведении
        Dim eb As New GlobalEvents.ExternalBeforeArgs With {.doc = doc}
        Try
            GlobalEvents.OnExternalBeforeUnComplete(eb)
        Catch ex As Exception
            ret.exceptions.Add(ex)
            Return ret
        End Try
        If eb.cancel = True Then
            ret.exceptions = eb.exceptions
            Return ret
        End If

        '2. Распроведение
        Dim ea As New GlobalEvents.ExternalAcceptArgs With {.doc = doc}
        Try
            GlobalEvents.OnExternalUnCompleteAccept(ea)
        Catch ex As Exception
            ret.exceptions.Add(ex)
            Return ret
        End Try
        '2.1 Обновляем SQL-строку
        With ea.sqls
            Dim s As New SQL.classSQLCollection
            With s
                .Add("indApplyed", "NULL", True)
                .Add("indApplyer", "NULL", True)
            End With
            '2.2 Распроведение
            .Add("update [dbo].[ExternalDocuments] " & s.UpdateData() & " where [indID] = " & doc.ID)
            If Database.Session.ExecuteCollection(ea.sqls, False) Then
                ret.isOK = True
            Else
                ret.exceptions.Add(Database.Session.LastException)
            End If
        End With
        Return ret
    End Function

End Class

Public Module Externals

    ''' <summary>
    ''' The plugin lookup runs only while c_exttypes is Nothing; later reads return the cached
    ''' collection.
    ''' </summary>
    Public ReadOnly Property ExternalTypes As Collection
        Get
            If c_exttypes Is Nothing Then
                c_exttypes = Plugin.GetPluginsByType(GetType(ExternalDocumentType))
            End If
            Return c_exttypes
        End Get
    End Property
    Private c_exttypes As Collection
End Module
