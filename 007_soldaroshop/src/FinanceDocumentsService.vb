' Posts and reverses bank documents, which here means accepting them into money records and
' undoing that. A module caches the document-type plugins and exposes four events; an abstract
' base class for document types runs the workflow. AcceptDocument and UnAcceptDocument reload the
' document by ID and check its accepted state. They then raise a "before" event that handlers can
' cancel, and a main event where handlers append SQL to a shared StringCollection. Finally they
' append the type's own script and run the whole collection in one Session.ExecuteCollection call.
' Subclasses supply ID, Name and Edit, and may override the scripts, the recognition score and the
' configuration hooks.
Imports soldaro.services

''' <summary>
''' Типы счетов в банке
''' </summary>
Public Module FinanceDocumentsModule

    Private c_banktypes As Collection
    Public ReadOnly Property FinanceDocumentsTypes As Collection
        Get
            ' The plugin list is fetched on first read and cached in c_banktypes; later reads
            ' return the cached Collection without querying Plugin again.
            If c_banktypes Is Nothing Then c_banktypes = Plugin.GetPluginsByType(GetType(FinanceDocumentType))
            Return c_banktypes
        End Get
    End Property


    ''' <summary>
    ''' Handed to the before-accept and before-unaccept events. A handler sets Cancel to stop the
    ''' operation and adds its reasons to Exceptions, which are returned to the caller.
    ''' </summary>
    Public Class BankIOBeforeArgs
        Public Property doc As BankIO
        Public Property Cancel As Boolean = False
        Public Property Exceptions As New List(Of Exception)
    End Class
    ''' <summary>
    ''' Handed to the accept and unaccept events so handlers can append statements to sqls, which
    ''' run in the same batch as the type's script. cont is filled only on accept with a contract
    ''' above 0, otherwise it is Nothing.
    ''' </summary>
    Public Class BankIOAcceptArgs
        Public Property doc As BankIO
        Public Property cont As Contract
        Public Property sqls As New Specialized.StringCollection
    End Class

    ''' <summary>
    ''' Происходит перед проведением документа
    ''' </summary>
    ''' <param name="e"></param>
    Public Event BankIOBeforeAccept(ByVal e As BankIOBeforeArgs)
    ''' <summary>
    ''' Every handler receives the same args object, so a Cancel set by one handler is still set
    ''' when the caller checks it.
    ''' </summary>
    Public Sub OnBankIOBeforeAccept(ByVal e As BankIOBeforeArgs)
        RaiseEvent BankIOBeforeAccept(e)
    End Sub

    ''' <summary>
    ''' Проведение документа
    ''' </summary>
    ''' <param name="e"></param>
    Public Event BankIOAccept(ByVal e As BankIOAcceptArgs)
    Public Sub OnBankIOAccept(ByVal e As BankIOAcceptArgs)
        RaiseEvent BankIOAccept(e)
    End Sub

    ''' <summary>
    ''' Происходит перед отменой проведения, в общем случае не нужно генерировать ошибок
    ''' Только в том случае когда откатывать проведение невозможно
    ''' </summary>
    ''' <param name="e"></param>
    Public Event BankIOBeforeUnAccept(ByVal e As BankIOBeforeArgs)
    Public Sub OnBankIOBeforeUnAccept(ByVal e As BankIOBeforeArgs)
        RaiseEvent BankIOBeforeUnAccept(e)
    End Sub

    ''' <summary>
    ''' Отмена проведения
    ''' </summary>
    ''' <param name="e"></param>
    Public Event BankIOUnAccept(ByVal e As BankIOAcceptArgs)
    Public Sub OnBankIOUnAccept(ByVal e As BankIOAcceptArgs)
        RaiseEvent BankIOUnAccept(e)
    End Sub

End Module

Public MustInherit Class FinanceDocumentType

    Public MustOverride ReadOnly Property ID() As Integer
    Public MustOverride ReadOnly Property Name() As String
    Public Overrides Function ToString() As String
        Return Name
    End Function
    Public MustOverride Function Edit(ByVal bio As BankIO) As Boolean
    Protected Sub New()
    End Sub


    Public Overridable ReadOnly Property QuickAccess() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overridable ReadOnly Property Icon() As Image
        Get
            Return Nothing
        End Get
    End Property


    Public Overridable ReadOnly Property Hint() As String
        Get
            Return ""
        End Get
    End Property


    Public Overridable ReadOnly Property NeedContract() As Boolean
        Get
            Return True
        End Get
    End Property

    '==========  DETECTOR ===========

    ''' <summary>
    ''' Возвращает вероятность того чтобы введенная транза была данного типа
    ''' </summary>
    ''' <param name="bt">импортированная транзакции</param>
    ''' <param name="setting">конфиг определения типа банківського счета</param>
    ''' <returns>0-черный цвет, более 0-количество процентов до 100%</returns>
    Public Overridable Function IsThis(ByVal bt As frmBankInvoice.RecogniseItem, ByVal setting As Xml.XmlDocument) As Double
        ' The base score is 0, so a type that does not override this never claims an imported
        ' transaction.
        Return 0
    End Function

    Public Overridable ReadOnly Property CanConfig As Boolean
        Get
            Return False
        End Get

    End Property

    Public Overridable Function Config(ByVal xml As Xml.XmlDocument) As Boolean
        Return False
    End Function

    ''' <summary>
    ''' IsOK becomes True only when the SQL batch executes. Early exits leave it False with their
    ''' reasons in Exceptions, and a cancel passes on whatever its handlers added.
    ''' </summary>
    Public Class BankIOCompleteResult
        Public Property IsOK As Boolean = False
        Public Property Exceptions As New List(Of Exception)
    End Class

    Public Overridable Sub GetUnAcceptScript(ByVal bio As BankIO, ByVal c As Specialized.StringCollection)
        ' Reversal removes MoneyIO rows linked by the document GUID, then clears the accept
        ' timestamp and acceptor.
        c.Add("delete from [dbo].[MoneyIO] where [pioLink] = '" & bio.GUID.ToString & "'")
        c.Add("UPDATE [dbo].[BankIO] SET bioAccepted = NULL, bioAcceptor = NULL where [bioID] = " & bio.ID)
    End Sub

    Public Overridable Sub GetAcceptScript(ByVal bio As BankIO, ByVal c As Specialized.StringCollection)

        ' A MoneyIO input row is written only when a contract is attached; the BankIO update below
        ' runs either way.
        If bio.Contract > 0 Then
            Dim pio As New SQL.classSQLCollection

            With pio
                .Add("[pioDate]", bio.BankDate, False)
                .Add("[pioPayDate]", bio.BankDate, False)
                .Add("[pioLink]", bio.GUID, False)
                .Add("[pioContract]", bio.Contract, False)
                .Add("[pioSum]", bio.Summ, False)
                .Add("[pioDevision]", DevisionServices.CurrentDevision.ID, False)
                .Add("[pioType]", 1, False)
                .Add("[pioState]", 1, False)
                .Add("[pioIsInput]", 1, False)
                ' Example: definition name "Bank", ID 15, description "fee" gives "Bank №15, fee"
                ' when InNumber is empty, and "Bank №A7 (15), fee" when InNumber is "A7". Mid cuts
                ' the text to 250 characters.
                .Add("[pioDescription]", Mid(bio.GetDefinition.Name & If(bio.InNumber = "", " №" & bio.ID, " №" & bio.InNumber & " (" & bio.ID & ")") & ", " & bio.Description, 1, 250), False)
            End With

            c.Add("insert into [dbo].[MoneyIO] " & pio.InsertData)
        End If

        Dim bioup As New SQL.classSQLCollection

        With bioup
            ' These values are SQL Server function calls and are passed with True, whereas the
            ' literal values above pass False.
            .Add("[bioAccepted]", "getdate()", True)
            .Add("[bioAcceptor]", "suser_sname()", True)
        End With

        c.Add("UPDATE [dbo].[BankIO]  " & bioup.UpdateData & " where [bioID] = " & bio.ID)

    End Sub

    Public Overridable Function AcceptDocument(ByRef bio As BankIO) As BankIOCompleteResult
        Dim R As New BankIOCompleteResult()
        ' Unsaved documents are rejected before the reload, which needs a stored ID.
        If bio.IsNew Then
            R.Exceptions.Add(New Exception("Документ не проведен"))
            Return R
        End If

        ' Reloads the document from its ID so the state checks use stored data; because bio is
        ' ByRef, the caller gets the fresh instance back.
        bio = New BankIO(bio.ID, Nothing)
        Dim Cont As Contract = Nothing
        If bio.Contract > 0 Then Cont = New Contract(bio.Contract, Nothing)

        ' Stops a second posting of an already accepted document.
        If bio.IsAccepted Then
            R.Exceptions.Add(New Exception("Документ был проведен ранее"))
            Return R
        End If

        Dim E As New BankIOBeforeArgs With {
            .doc = bio
        }

        OnBankIOBeforeAccept(E)
        If E.Cancel Then
            R.Exceptions.AddRange(E.Exceptions)
            Return R
        End If

        Dim E1 As New BankIOAcceptArgs With {
            .doc = bio,
            .cont = Cont
        }
        ' Handler statements enter sqls before the type's own script, so they come first in the
        ' batch.
        OnBankIOAccept(E1)
        GetAcceptScript(bio, E1.sqls)
        If bio.Contract > 0 Then
            ' When the contract definition allows an internal balance, a MoneyIOInternal row is
            ' saved as well. Its amount is rounded to 2 places away from zero, so 10.125 becomes
            ' 10.13.
            If Cont.GetDefinition.CanInternalBalance Then
                With New MoneyIOInternal(0, Nothing)
                    .Date = bio.BankDate
                    .Contract = bio.Contract
                    .Devision = 0
                    .Link = bio.GUID
                    .Manual = False
                    .Summ = Math.Round(bio.Summ, 2, MidpointRounding.AwayFromZero)
                    .Description = "Расчетный счет: " & bio.GetDefinition.Name & " №" & bio.ID &
                        If(bio.Description = "", "", ", " & bio.Description)
                    E1.sqls.Add(.SaveSQL)
                End With
            End If
        End If
        ' On failure the session's last exception is returned and IsOK stays False.
        If Session.ExecuteCollection(E1.sqls, False) Then
            R.IsOK = True
        Else
            R.Exceptions.Add(Session.LastException)
        End If
        Return R
    End Function

    Public Overridable Function UnAcceptDocument(ByRef bio As BankIO) As BankIOCompleteResult
        Dim R As New BankIOCompleteResult()

        If bio.IsNew Then
            R.Exceptions.Add(New Exception("Документ не проведен"))
            Return R
        End If
        ' Same reload as in AcceptDocument; here the check requires the document to be accepted
        ' already.
        bio = New BankIO(bio.ID, Nothing)

        If Not bio.IsAccepted Then
            R.Exceptions.Add(New Exception("Документ еще не проведен "))
            Return R
        End If

        Dim E As New BankIOBeforeArgs With {.doc = bio}

        OnBankIOBeforeUnAccept(E)

        If E.Cancel Then
            R.Exceptions.AddRange(E.Exceptions)
            Return R
        End If

        ' cont is left unset, so unaccept handlers see Nothing there.
        Dim E1 As New BankIOAcceptArgs With {.doc = bio}
        OnBankIOUnAccept(E1)

        GetUnAcceptScript(bio, E1.sqls)
        ' Added after GetUnAcceptScript, so an override of that script cannot drop the removal of
        ' internal-balance rows linked by the GUID.
        E1.sqls.Add("delete from [dbo].[MoneyIOInternal] where [iioLink] = '" & E1.doc.GUID.ToString & "'")
        If Session.ExecuteCollection(E1.sqls, False) Then
            R.IsOK = True
        Else
            R.Exceptions.Add(Session.LastException)
        End If

        Return R

    End Function

    Public Overridable Sub PrepareDetectors()
    End Sub

    Public Overridable ReadOnly Property InternalDetector As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overridable Function Detect(ByVal ri As frmBankInvoice.RecogniseItem) As Boolean
    End Function

End Class
