''' <summary>
''' Defines document type 22, whose accepted documents swap working days between the owner and a
''' colleague in the WorkTime table. Open hands editing to a form. GetTaskDescription builds the
''' approval text. The constructor subscribes to the shared DocumentAccept event, and the handler
''' acts only on documents of this type. Rather than running SQL, the handler appends statements to
''' e.sqls: first deactivating existing type-3 rows, then inserting two rows linked to the document
''' GUID.
''' </summary>
Public Class DocumentTypePersonalReplace
    Inherits Documents.ext.DocumentType

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 22
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Подмена"
        End Get
    End Property

    Public Overrides Function Open(doc As Documents.ext.Documents) As Boolean
        Dim f As New frmDocumentPersonalReplace
        Return f.Edit(doc)
    End Function

    Public Overrides Function GetTaskDescription(doc As Documents.ext.Documents) As String
        Dim r As String = "Согласование подмены " & pos.ManagersService.Managers.Item(doc.Owner).Name
        ' The colleague is optional in this text, but DocumentAccept looks up "collega" without
        ' checking it for empty.
        If doc.GetEx("collega", "") <> "" Then
            r &= " и " & pos.ManagersService.Managers.Item(doc.GetEx("collega", "")).Name
        End If
        r &= " на " & doc.GetEx("mngwe", "")
        Return r
    End Function

    Public Sub New()
        AddHandler Documents.ext.Documents.DocumentAccept, AddressOf DocumentAccept
    End Sub

    Private Sub DocumentAccept(e As Documents.ext.Documents.DocumentAcceptArgs)
        If e.doc.Type = ID Then
            Dim idOwn As String = CStr(pos.ManagersService.Managers.Item(e.doc.Owner).ID)
            Dim idMng As String = CStr(pos.ManagersService.Managers.Item(e.doc.GetEx("collega", "")).ID)
            ' The joined IDs, such as "7,3" for colleague 7 and owner 3, fill the IN list of the
            ' update below.
            Dim manager As String = String.Concat(idMng, ",", idOwn)

            ' CDate throws if "ownwe" or "mngwe" is empty or not a date.
            Dim dOwn As Date = CDate(e.doc.GetEx("ownwe", ""))
            Dim dMng As Date = CDate(e.doc.GetEx("mngwe", ""))

            ' This update is added before the inserts, so both managers' old rows on both dates
            ' are deactivated before the new ones are added.
            e.sqls.Add(String.Format("update [dbo].[WorkTime] set wrtActive = 0 where [wrtSource] = 1 and wrtType = 3 and wrtPost in ({2}) and wrtDate is not null and wrtDate in ('{0}', '{1}')", dOwn, dMng, manager))

            Dim sql As New services.SQL.classSQLCollection
            ' The owner gets the colleague's date (mngwe).
            sql.Add("[wrtPost]", idOwn, False)
            sql.Add("[wrtDate]", dMng, False)
            sql.Add("[wrtWeek]", 0, False)
            sql.Add("[wrtActive]", True, False)
            sql.Add("[wrtScope]", 1, False)
            sql.Add("[wrtSource]", 1, False)
            sql.Add("[wrtLink]", e.doc.GUID, False)
            sql.Add("[wrtType]", 3, False)

            e.sqls.Add("insert into [dbo].[WorkTime]" & sql.InsertData())

            ' The same collection is reused for the mirrored row, which gives the colleague the
            ' owner's date (ownwe).
            sql.Clear()
            sql.Add("[wrtPost]", idMng, False)
            sql.Add("[wrtDate]", dOwn, False)
            sql.Add("[wrtWeek]", 0, False)
            sql.Add("[wrtActive]", True, False)
            sql.Add("[wrtScope]", 1, False)
            sql.Add("[wrtSource]", 1, False)
            sql.Add("[wrtLink]", e.doc.GUID, False)
            sql.Add("[wrtType]", 3, False)

            e.sqls.Add("insert into [dbo].[WorkTime]" & sql.InsertData())
        End If
    End Sub
End Class
