''' <summary>
''' Handles the job-application document type (ID 0), editing it through its form and reacting to
''' the shared accept event. On accept it stops if errors are already queued. It then finds a
''' manager record by name and "+7" phone, or builds a new one. It updates that record from the
''' document and saves it. If the document has an approval chain, it only queues a review task.
''' Otherwise it accepts the document and queues SQL that creates a linked type-1 order carrying the
''' manager's ID.
''' </summary>
Public Class DocumentTypePersonalEnterWork
    Inherits ext.DocumentType

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 0
        End Get
    End Property
    Public Overrides ReadOnly Property Name As String
        Get
            Return "Заявление о приеме на работу"
        End Get
    End Property

    Public Overrides Function Open(doc As ext.Documents) As Boolean
        Dim d As New frmDocumentTypePersonalEnterWork()
        Return d.Edit(doc)
    End Function

    Public Sub New()
        MyBase.New()
        ' The event is shared by all documents, so the handler acts only when the document's Type
        ' equals this class's ID.
        AddHandler ext.Documents.DocumentAccept, AddressOf Documents_CheckAccept
    End Sub

    Private Sub Documents_CheckAccept(e As ext.Documents.DocumentAcceptArgs)
        If e.doc.Type = ID Then
            Debug.Print("document ACCEPT")

            If e.exceptions.Count > 0 Then
                e.cancel = True
                Exit Sub
            End If

            Dim m As pos.Manager
            Dim oldmngid As Integer
            ' The lookup needs an exact full-name match and the stored phone with "+7" prefixed,
            ' with single quotes doubled. Any row found means the person already exists.
            oldmngid = CInt(program.Session.ExecuteScalar(String.Format("select top 1 mngID from Managers where mngFullName = '{0}' and mngPhone = '+7{1}'", Replace(e.doc.GetEx("fio", ""), "'", "''"), Replace(e.doc.GetEx("phone", ""), "'", "''")), False))
            If oldmngid > 0 Then
                m = New pos.Manager(oldmngid)
                ' Only an active worker blocks acceptance; an existing non-worker record is reused
                ' and updated below.
                If m.IsWorker Then
                    e.cancel = True
                    e.exceptions.Add(New Exception(String.Format("<b>{0}</b> является действующим сотрудником. Заявление принять не возможно.", m.FullName)))
                    Exit Sub
                End If
            Else
                m = New pos.Manager(0)
                With m
                    Dim s As String
                    ' The UID stem is the first letter of the last, first and second names,
                    ' transliterated and lowercased. The stored procedure's result becomes the
                    ' UID.
                    s = Mid(e.doc.GetEx("lastname", ""), 1, 1) & Mid(e.doc.GetEx("firstname", ""), 1, 1) & Mid(e.doc.GetEx("secondname", ""), 1, 1)
                    s = services.TextServices.Translit(s).ToLower
                    .UID = program.Session.ExecuteScalar(String.Format("exec dbo.sys_getfreeuid '{0}'", Replace(s, "'", "''")), False)
                    .InternalPhone = ""
                    .Jabber = ""
                    .WorkPhone = ""
                    .IsWorker = False
                    .Email = ""
                    .Phone = "+7" & e.doc.GetEx("phone", "")
                    .FullName = e.doc.GetEx("fio", "")
                    .Name = e.doc.GetEx("initials", "")
                End With
            End If


            With m
                ' These values are applied to both reused and new records. Missing fields fall
                ' back to "False" and 0.
                .CanDoWorks = CBool(e.doc.GetEx("worker", "False"))
                .Firm = e.doc.Firm
                .SetEx("dolgn", e.doc.GetEx("dolgn", ""))
                .Otdel = CInt(e.doc.GetEx("devision", "0"))
                If Not .Save Then
                    e.cancel = True
                    e.exceptions.Add(program.Session.LastException)
                    Exit Sub
                End If
            End With

            Dim cs As List(Of ext.DocumentsChain)
            cs = e.doc.GetFirstChain()

            If cs.Count > 0 Then
                ' The task text is cut to 250 characters. Exiting here skips the order creation
                ' below.
                ext.Documents.CreateTaskForDocumentChain(e.doc, cs, Mid("Рассмотреть заявление по приему на работу " & services.Padeg.GetPadeged(m.FullName, services.Padeg.Padeg.Roditelny) & " в должности " & services.Padeg.GetPadegedDolgn(e.doc.GetEx("dolgn", ""), services.Padeg.Padeg.Roditelny), 1, 250), e.sqls)
                Exit Sub
            Else
                If Not e.doc.Accept Then
                    e.cancel = True
                    e.exceptions.Add(program.Session.LastException)
                    Exit Sub
                End If
            End If


            ' The order copies all extra fields and is linked back by GUID. Its SQL goes into
            ' e.sqls instead of running here.
            With New ext.Documents(e.doc.Link)
                .Link = e.doc.GUID
                .Type = 1
                .Comment = "Приказ о приеме " & services.Padeg.GetPadeged(m.FullName, services.Padeg.Padeg.Roditelny) & " в должности " & services.Padeg.GetPadegedDolgn(e.doc.GetEx("dolgn", ""), services.Padeg.Padeg.Roditelny)
                .Firm = e.doc.Firm
                .Ex.InnerXml = e.doc.Ex.InnerXml
                .SetEx("manager", m.ID)
                .Devisioin = shop.DevisionServices.CurrentDevision.ID
                e.sqls.Add(.SaveSQL)
                ' Relies on @newdodcid from the preceding SaveSQL, so it must stay after it.
                e.sqls.Add("update [dbo].[Documents] set [docStatus] = 1 where docID = @newdodcid")
            End With
        End If
    End Sub
End Class
