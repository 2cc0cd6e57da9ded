' Base class for warehouse document kinds. Each subclass supplies an ID, a name and create/open
' actions, and may override the UI metadata and checks. The shared helpers turn the registered
' kinds into comma-separated ID lists. CompleteDocument reloads a WareDocument, checks it against
' its contract and raises before-complete and accept events, where handlers can cancel or add SQL
' statements. It then appends its own updates and an optional internal money movement, and runs
' the whole collection in one session call. UnCompleteDocument follows the same path, but clears
' the completion fields, may reopen a linked check package and deletes money records linked by the
' document GUID.
Imports soldaro.pos
Imports System.Drawing
Imports lordetra.ui
Imports soldaro.services
Imports System.Windows.Forms


Public MustInherit Class WareIODocument
    Public MustOverride ReadOnly Property ID As Integer
    Public MustOverride ReadOnly Property Name As String
    Public MustOverride Sub CreateNew()
    Public MustOverride Sub Open(doc As WareDocument)

    Public Overrides Function ToString() As String
        Return Name
    End Function


    Public Overridable ReadOnly Property QuickAccess As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overridable ReadOnly Property QuickKey As Keys
        Get
            Return Keys.None
        End Get
    End Property

    Public Overridable ReadOnly Property LargeImage As Image
        Get
            Return Nothing
        End Get
    End Property

    Public Overridable ReadOnly Property SmallImage As Image
        Get
            Return Nothing
        End Get
    End Property

    Public Overridable ReadOnly Property Description As String
        Get
            Return ""
        End Get
    End Property

    Public Overridable ReadOnly Property CanCheck As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Joins the IDs of the registered kinds whose CanCheck is True, so kinds 3 and 7 give "3,7".
    ''' When no kind qualifies, it returns the text "NULL" instead of an empty string.
    ''' </summary>
    Public Shared Function GetCheckableTypes() As String
        Dim res As String = ""
        For Each t As WareIODocument In WareIODocumentTypes
            If t.CanCheck Then
                res &= If(res = "", "", ",") & CStr(t.ID)
            End If
        Next
        If res = "" Then res = "NULL"
        Return res
    End Function

    Public Shared Function GetVisibleTypes() As String
        Dim res As String = ""
        For Each t As WareIODocument In WareIODocumentTypes
            ' A kind is listed when its right "wh_doc_<ID>" equals "True" or "view". Any other
            ' value leaves it out.
            If (soldaro.pos.Rights.GetRight("wh_doc_" & CStr(t.ID)) = "True") Or (soldaro.pos.Rights.GetRight("wh_doc_" & CStr(t.ID)) = "view") Then
                res &= If(res = "", "", ",") & CStr(t.ID)
            End If
        Next
        If res = "" Then res = "NULL"
        Return res
    End Function

    ''' <summary>
    ''' The base version accepts every return without inspecting src or ret.
    ''' </summary>
    Public Overridable Function ParceReturn(src As WareDocument, ret As Order) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' The base check only requires a non-zero division. With gui False it fails without a dialog.
    ''' </summary>
    Public Overridable Function CheckReadyForComplete(doc As WareDocument, gui As Boolean) As Boolean
        If (doc.Devision = 0) Then
            If gui Then UI.Warning("Не указано подразделение для которого сформирован документ", Nothing)
            Return False
        End If
        Return True
    End Function


    ''' <summary>
    ''' Returns an Object. That is True after the SQL collection executes, and False when a
    ''' precondition, contract check or event cancel stops completion. It is an Exception when an
    ''' accept handler throws or the session reports a failure.
    ''' </summary>
    Public Function CompleteDocument(doc As WareDocument) As Object
        If (Not Session.CheckConnection()) Then Return False
        If doc.IsNew Then Return False
        ' Reload and FillItems refresh the document before IsCompleted is tested and before the
        ' item sums below are computed.
        doc.Reload()
        If (Not doc.FillItems()) Then Return False
        If doc.IsCompleted Then Return False

        Dim cont As Contract = Nothing
        ' Contract checks run only when the document has a contract. Otherwise cont stays Nothing
        ' in both event argument objects.
        If (doc.Contract > 0) Then
            cont = New Contract(doc.Contract)
            Dim c As New Client(cont.Client)
            If Not cont.GetDefinition.CheckCapability(doc) Then Return False
            If Not cont.GetDefinition.CanComplete(doc) Then Return False
        End If
        Dim evArgs As New GlobalEvents.WareDocumentEventArgs
        With evArgs
            .contract = cont
            .document = doc
        End With
        GlobalEvents.OnWareDocumentBeforeComplete(evArgs)

        ' Handlers signal refusal through cancel and exceptions. These are shown to the user, and
        ' nothing is executed.
        If evArgs.cancel Then
            soldaro.pos.frmCompleteErrors.ShowErrors(evArgs.exceptions)
            Return False
        End If
        Dim evArgsAccept As New GlobalEvents.WareDocumentAcceptArgs
        With evArgsAccept
            .contract = cont
            .document = doc
        End With
        Try
            ' Statements that accept handlers put in evArgsAccept.sql run only in the final
            ' ExecuteCollection call, together with those added below.
            GlobalEvents.OnWareDocumentCompleteAccept(evArgsAccept)
        Catch ex As Exception
            Return ex
        End Try

        evArgsAccept.sql.Add(String.Format("exec dbo.waredoc_CheckEnds {0}", evArgsAccept.document.ID))

        Dim sqlCol As New SQL.classSQLCollection
        With sqlCol
            ' A document completed before keeps its earlier FirstComplete value as the completion
            ' time. On a first completion, both fields are set to getdate().
            If doc.FirstComplete <> Nothing Then
                .Add("[wdcCompleted]", doc.FirstComplete, False)
            Else
                .Add("[wdcCompleted]", "getdate()", True)
                .Add("[wdcFirstComplete]", "getdate()", True)
            End If
            .Add("[wdcCompleteUser]", "suser_sname()", True)
            .Add("[wdcWarehouse]", "dbo.sys_getwarehousebywde(wdcID)", True)
        End With
        evArgsAccept.sql.Add("update [dbo].[WareDocuments] " & sqlCol.UpdateData & " where [wdcID] = " & evArgsAccept.document.ID)
        If (evArgsAccept.document.Contract > 0) Then
            If (evArgsAccept.contract.GetDefinition.CanInternalBalance) Then
                ' Each line is rounded to 2 decimals away from zero before it is added. For
                ' example, 3 × 0.125 = 0.375 becomes 0.38, and 1 × 2.5 stays 2.5, giving 2.88.
                Dim sum As Double = 0
                For Each i As WareDocumentsEntry In evArgsAccept.document.Items
                    sum += Math.Round(i.Count * i.Price, 2, MidpointRounding.AwayFromZero)
                Next
                Dim mio As New MoneyIOInternal
                With mio
                    .Date = evArgsAccept.document.Date
                    .Contract = evArgsAccept.document.Contract
                    .Devision = evArgsAccept.document.Devision
                    ' Link holds the document GUID, which UnCompleteDocument uses to delete this
                    ' record.
                    .Link = evArgsAccept.document.GUID
                    .Manual = False
                    .Summ = Math.Round(sum, 2, MidpointRounding.AwayFromZero)
                    .Description = evArgsAccept.document.GetDefinition.Name & " №" & evArgsAccept.document.ID & If(evArgsAccept.document.Comment <> "", ", " & evArgsAccept.document.Comment, "")
                End With
                evArgsAccept.sql.Add(mio.SaveSQL)
            End If
        End If
        If Session.ExecuteCollection(evArgsAccept.sql, False) Then
            Return True
        Else
            Return Session.LastException
        End If
    End Function

    ''' <summary>
    ''' Returns True when the SQL runs, and also after the alert for a document that is not
    ''' completed. Returns False on every other stop or failure.
    ''' </summary>
    Public Function UnCompleteDocument(doc As WareDocument) As Boolean
        If doc.IsNew Then Return False
        doc.Reload()
        If (Not doc.IsCompleted) Then
            UI.Alert("Документ еще не проведен.")
            Return True
        End If
        If (Not doc.FillItems()) Then Return False
        Dim cont As New Contract(doc.Contract)
        Dim c As New Client(cont.Client)

        Dim evArgs As New GlobalEvents.WareDocumentEventArgs
        With evArgs
            .contract = cont
            .document = doc
        End With
        GlobalEvents.OnWareDocumentBeforeUnComplete(evArgs)

        If evArgs.cancel Then
            soldaro.pos.frmCompleteErrors.ShowErrors(evArgs.exceptions)
            Return False
        End If
        Dim evArgsAccept As New GlobalEvents.WareDocumentAcceptArgs
        With evArgsAccept
            .contract = cont
            .document = doc
        End With
        Try
            ' An exception from an unaccept handler is shown as an error and stops the process
            ' before any SQL is executed.
            GlobalEvents.OnWareDocumentCompleteUnAccept(evArgsAccept)
        Catch ex As Exception
            UI.Error(ex.Message)
            Return False
        End Try
        Dim sqlCol As New SQL.classSQLCollection
        With sqlCol
            .Add("[wdcCompleted]", "NULL", True)
            .Add("[wdcCompleteUser]", "NULL", True)
        End With
        evArgsAccept.sql.Add("update [dbo].[WareDocuments] " & sqlCol.UpdateData & " where [wdcID] = " & evArgsAccept.document.ID)

        ' Applies when the document has a positive sourcecheck extra value and its actionid is not
        ' "recl_accept". The user must then confirm reopening that check package, and declining
        ' returns False with nothing executed.
        If (doc.GetEx("actionid", "") <> "recl_accept") And (CInt(doc.GetEx("sourcecheck", 0)) > 0) Then
            If UI.Question("Снятие с проведения возврата поставщику №" & evArgsAccept.document.ID & " приведет к открытию пакета проверки №" & doc.GetEx("sourcecheck", 0) & ". Продолжить?", Nothing) Then
                If (doc.GetEx("sourcecheck", 0) > 0) Then
                    ' Reopening clears the package's closed and closer fields and resets
                    ' differents to 0.
                    evArgsAccept.sql.Add("update [dbo].[WareCheck] set [wchClosed] = null, [wchCloser] = null, wchDifferents = 0 where [wchID] = " & CInt(doc.GetEx("sourcecheck", 0)))
                End If
            Else
                Return False
            End If
        End If
        ' Removes the internal money movements created at completion, matched by the document GUID
        ' in iioLink.
        evArgsAccept.sql.Add("delete from [dbo].[MoneyIOInternal] where [iioLink] = '" & evArgsAccept.document.GUID.ToString & "'")

        If (Session.ExecuteCollection(evArgsAccept.sql, False)) Then
            Return True
        Else
            ' On failure, the session's last exception is shown through the same error form used
            ' for event cancels.
            Dim ex As New List(Of Exception)
            ex.Add(Session.LastException)
            soldaro.pos.frmCompleteErrors.ShowErrors(ex)
            Return False
        End If
    End Function

End Class
